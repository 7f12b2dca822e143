Imports System.Drawing
Imports System.Windows.Forms
Imports RALRINIA

''' <summary>The board's live controls and service jobs from the program's start, board side played by TestBoard.</summary>
<Collection("UI")>
Public Class BoardJobs2Tests

    Shared ReadOnly Red As Color = ColorTranslator.FromHtml("#FF0000")

    ''' <summary>The form after the USB search, the board plugged in; synced first when asked.</summary>
    Friend Shared Sub WithBoard(job As Action(Of formBase, TestBoard), Optional sync As Boolean = False, Optional read As Boolean = False, Optional g2 As Boolean = False)
        ' Using disposes the test board only after the Finally below has closed the form, so the
        ' board outlives every step of the job.
        Using b As New TestBoard()
            b.Plug()
            ' g2 picks the null-terminated version string, so the board matches the family chosen
            ' by clicking lbl2G.
            b.Records("VERS") = System.Text.Encoding.ASCII.GetBytes(If(g2, "4U20", "5U42") & vbNullChar)
            ' PCD3 holds the board's own Code as the bytes BitConverter gives for it.
            b.Records("PCD3") = BitConverter.GetBytes(b.Code)
            Ui.Run(Sub()
                       Dim f = TestBoard.StartForm()
                       Try
                           If g2 Then Ui.Click(f.lbl2G)
                           Ui.Click(f.btnOkView)
                           f.chkCentrale.Checked = True
                           Ui.Click(f.btnUsb_Gray)
                           If sync Then
                               Ui.Click(f.btnSync)
                               ' The sync counts as done when the identity label reaches
                               ' "12345678". On timeout, the warning label's text becomes the
                               ' failure message.
                               Assert.True(TestBoard.WaitFor(Function() f.lblIdent.Text = "12345678"), "sync: " & f.lbl_Warning.Text)
                           End If
                           If read Then ReadAll(f, b)
                           job(f, b)
                       Finally
                           f.Close() ' FormClosing stops the device watcher, which would see the next board
                       End Try
                   End Sub)
        End Using
    End Sub

    ''' <summary>The parameters read (btnRead), the board's requests dropped, the display after it done.</summary>
    Private Shared Sub ReadAll(f As formBase, b As TestBoard)
        Ui.Click(f.btnRead)
        ' The read counts as done on the form's readDone flag, waited for up to 20. A failure
        ' reports the warning label.
        Assert.True(TestBoard.WaitFor(Function() f.readDone, 20), "read: " & f.lbl_Warning.Text)
        ' Empties the queue of requests the board logged during the read, so later NextReq calls
        ' see only the job's own frames.
        While b.Taken.TryTake(Nothing) : End While
        ' A condition that never holds turns WaitFor into a plain pause of one unit, pumping the
        ' UI so the read's last work can finish.
        TestBoard.WaitFor(Function() False, 1)
    End Sub

    ''' <summary>The next request the board took, pumping the UI thread meanwhile.</summary>
    Friend Shared Function NextReq(b As TestBoard) As TestBoard.Req
        ' Waits up to 10000 for the board to log a request. A Nothing result fails here with "no
        ' request" rather than as a null error further on.
        Dim r = b.NextReq(10000)
        Assert.True(r IsNot Nothing, "no request")
        Return r
    End Function

    ''' <summary>
    ''' Joins the command and the tag into one string, so a read of tag M485 gives "RM485" for
    ''' one-line asserts.
    ''' </summary>
    Friend Shared Function Ct(r As TestBoard.Req) As String
        Return r.Cmd & r.Tag
    End Function

    Private Shared Sub AssertW(b As TestBoard, tag As String, data As Byte())
        ' Takes exactly the next request. Any other frame at the head of the queue fails the W tag
        ' or data check.
        Dim r = NextReq(b)
        Assert.Equal("W" & tag, r.Cmd & r.Tag)
        Assert.Equal(data, r.Data)
    End Sub

    ''' <summary>A live-control button: its W frame, then the ack taken.</summary>
    Private Shared Sub Live(f As formBase, b As TestBoard, btn As Control, tag As String, data As Byte())
        ' Each live button must produce exactly one W frame, followed by the success text once the
        ' board's ack arrives.
        Ui.Click(btn)
        AssertW(b, tag, data)
        Assert.True(TestBoard.WaitFor(Function() f.lbl_Warning.Text = "Invio comando riuscito"))
    End Sub

    ''' <summary>Brings the control's tab pages to the front, as the user does to look at it.</summary>
    Friend Shared Sub Show(c As Control)
        ' Walks up the parent chain, so a control inside nested tab controls brings every
        ' enclosing page to the front, innermost first.
        Do While c IsNot Nothing
            ' A TabPage's parent is cast to its TabControl. Selecting the page is what puts its
            ' contents on screen.
            If TypeOf c Is TabPage Then CType(c.Parent, TabControl).SelectedTab = CType(c, TabPage)
            c = c.Parent
        Loop
    End Sub

    ''' <summary>Whether the control is seen once its tab pages are in front.</summary>
    Friend Shared Function Shown(c As Control) As Boolean
        Show(c)
        ' Visible is true only when every parent is visible too, which is why the tabs are brought
        ' forward first.
        Return c.Visible
    End Function

    <PtyFact>
    Public Sub ArmAndDisarmSendTheAreaMask()
        WithBoard(Sub(f, b)
                      ' The mask adds A=1, B=2 and C=4. A and C checked give 1+4 = 5; B alone
                      ' gives 2.
                      f.chkA.Checked = True : f.chkB.Checked = False : f.chkC.Checked = True
                      Live(f, b, f.bntInserisci, "ARin", {5})
                      f.chkA.Checked = False : f.chkB.Checked = True : f.chkC.Checked = False
                      Live(f, b, f.btnSpegni, "ARex", {2})
                  End Sub)
    End Sub

    <PtyFact>
    Public Sub ZoneIncludeExcludeTakesOnly1To56()
        WithBoard(Sub(f, b)
                      ' 57 is one past the range. The click only sets the warning and queues no
                      ' frame, so the next request taken below is the one for zone 12.
                      f.txtNumberZone.Text = "57"
                      Ui.Click(f.btnExclude)
                      Assert.Equal("Attenzione: Numero Zona non corretto! Range: 1 .. 56", f.lbl_Warning.Text)
                      f.txtNumberZone.Text = "12"
                      ' The zone goes as one byte equal to its number, 12 here, for both exclude
                      ' and include.
                      Live(f, b, f.btnExclude, "ZNex", {12})
                      Live(f, b, f.btnInclude, "ZNin", {12})
                  End Sub)
    End Sub

    <PtyFact>
    Public Sub OutputOneThenAllAndTheStatusReadBack()
        WithBoard(Sub(f, b)
                      Dim st(31) As Byte
                      ' A 32-byte status with byte 2 at 255 makes the form paint the third output
                      ' red after the dynamic status read.
                      st(2) = 255
                      b.Records("OTst") = st
                      ' Index 2 with rbClose gives a single-output write at index 2, count 1, data
                      ' 255.
                      f.cmbOutput.SelectedIndex = 2
                      f.rbClose.Checked = True
                      Ui.Click(f.btnWriteOutput)
                      Dim r = NextReq(b)
                      Assert.Equal("WOTst", r.Cmd & r.Tag)
                      Assert.Equal({2, 1}, {r.Index, r.Count})
                      Assert.Equal({CByte(255)}, r.Data)
                      ' then the dynamic status read, whose OTst colours the outputs
                      Assert.Equal("RZNst", Ct(NextReq(b)))
                      Assert.True(TestBoard.WaitFor(Function() f.lblOutput_Array(2).BackColor = Red))
                      ' The odd-outputs button writes all 32 from index 0. Bytes at even indices
                      ' 0, 2 … 30 are 255 and the rest are 0, so 16 of the 32 are set; counted
                      ' from 1, those are the odd-numbered outputs.
                      Ui.Click(f.btnSetOutDispari)
                      r = NextReq(b)
                      Assert.Equal({0, 32}, {r.Index, r.Count})
                      Assert.Equal(Enumerable.Range(0, 32).Select(Function(i) CByte(If(i Mod 2 = 0, 255, 0))).ToArray(), r.Data)
                  End Sub, sync:=True)
    End Sub

    <PtyFact>
    Public Sub SirensAndRelaySendTheirBits()
        WithBoard(Sub(f, b)
                      f.chkEnabSirIn.Checked = True : f.chkEnabSirExt.Checked = False : f.chkEnabRelay.Checked = True
                      Live(f, b, f.btnEnableSir, "SRin", {5})
                      Live(f, b, f.btnDisableSir, "SRex", {5})
                      Live(f, b, f.btnSirOn, "SRin", {128})
                      Live(f, b, f.btnDisRelay, "SRex", {128})
                  End Sub)
    End Sub

    <Fact>
    Public Sub ZoneMenuAndId3ViewSwitch()
        Ui.Run(Sub()
                   Dim f = TestBoard.StartForm()
                   Try
                       Ui.Click(f.btnOkView)
                       f.chkCentrale.Checked = True
                       Show(f.pnlStatusZone)
                       Ui.Click(f.lblZone_Array(4))
                       Dim items = f.lblZone_Array(4).ContextMenuStrip.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text).ToList()
                       Assert.Equal({"N° Zona: 5", "Nome: ZONA 5", "Tipo: Filare", "Impiego: 24 ore"}, items)
                       Assert.Equal(Color.Aqua, f.lblZone_Array(4).BackColor)
                       Ui.Click(f.btnViewID3)
                       Assert.True(f.pnlId3.Visible)
                       Assert.False(f.pnlStatusZone.Visible)
                       Ui.Click(f.btnCloseId3)
                       Assert.False(f.pnlId3.Visible)
                       Assert.True(f.pnlStatusZone.Visible)
                   Finally
                       f.Close()
                   End Try
               End Sub)
    End Sub

    <PtyFact>
    Public Sub ClockKeepAliveThenRebootReleasesThePort()
        WithBoard(Sub(f, b)
                      Ui.Click(f.btnSendTime)
                      Dim r = NextReq(b)
                      Assert.Equal("WTIME", r.Cmd & r.Tag)
                      ' TIME data holds hour, minute and second in bytes 0-2, and day, month and
                      ' year-2000 in bytes 4-6; byte 3 is not checked. A year byte of 25 gives
                      ' 2025.
                      Dim sent As New Date(2000 + r.Data(6), r.Data(5), r.Data(4), r.Data(0), r.Data(1), r.Data(2))
                      ' The sent moment must fall between one second ahead of now and ten seconds
                      ' behind it.
                      Assert.InRange((Date.Now - sent).TotalSeconds, -1, 10)
                      ' The label shows the same moment in the current culture's default Date
                      ' format.
                      Assert.Equal(sent.ToString(), f.lblDataTime.Text)
                      Assert.True(TestBoard.WaitFor(Function() f.lbl_Warning.Text = "Comando Eseguito!"))
                      ' Ticking the life box starts a keep-alive read of TIME, which the form
                      ' reports as "READ OK".
                      f.chkLife.Checked = True
                      r = NextReq(b)
                      Assert.Equal("RTIME", r.Cmd & r.Tag)
                      Assert.True(TestBoard.WaitFor(Function() f.lbl_Warning.Text = "READ OK"))
                      Assert.True(Shown(f.btnReset))
                      Ui.Click(f.btnReset)
                      Assert.Equal("XBOOT", Ct(NextReq(b)))
                      ' After XBOOT the form must release the serial port; this is polled through
                      ' UsbJobsTests.PortOpen.
                      Assert.True(TestBoard.WaitFor(Function() Not UsbJobsTests.PortOpen(f)))
                  End Sub, sync:=True)
    End Sub

    <PtyFact>
    Public Sub UserRemoteLearnThenDelete()
        WithBoard(Sub(f, b)
                      ' txtUt sits on a tab page that is brought forward before the number is
                      ' typed.
                      Show(f.txtUt)
                      f.txtUt.Text = "3"
                      ' User 3 goes out in the WSin write as the two bytes {2, 2}.
                      Ui.Click(f.btnTelecLearn)
                      AssertW(b, "WSin", {2, 2})
                      Assert.True(TestBoard.WaitFor(Function() Shown(f.pnlLearn)))
                      ' "Fine Attesa": the parameters are read again for the confirmation
                      Ui.Click(f.btnStopLearnTelec)
                      ' Stopping the wait sends a WMUTE write, and then the parameters are read
                      ' again.
                      Assert.Equal("WMUTE", Ct(NextReq(b)))
                      Assert.True(TestBoard.WaitFor(Function() f.lbl_Warning.Text.EndsWith("LETTURA PARAMETRI COMPLETATA")))
                      ' the re-read confirms: the wait ends with no box, the panel closed
                      Assert.True(TestBoard.WaitFor(Function() Not f.pnlLearn.Visible, 5))
                      ' Once the re-read confirms, the learn label must have left its waiting
                      ' text.
                      Assert.NotEqual("...Attesa rilettura parametri per conferma...", f.lblLearnTelec.Text)
                      ' Drains the re-read's requests, so the delete's frames come first in the
                      ' queue.
                      While b.Taken.TryTake(Nothing) : End While
                      Ui.Click(f.btnClearTelecom)
                      ' The delete writes WSex with four zero bytes, followed again by WMUTE.
                      AssertW(b, "WSex", {0, 0, 0, 0})
                      Assert.Equal("WMUTE", Ct(NextReq(b)))
                  End Sub, sync:=True, read:=True, g2:=True)
    End Sub

    <PtyFact>
    Public Sub Rs485ScanFillsTheDeviceList()
        WithBoard(Sub(f, b)
                      ' The record the RM485 read returns. It makes the form show two boards and
                      ' the names checked below.
                      b.Records("M485") = {4, 0, 0, 0, 0, 0, 0, 0, 5, 5, 0, 0, 0, 0, 0, 0}
                      Ui.Click(f.btnScanKeyb)
                      ' A scan makes three requests in this order: a WX485 write, a frame tagged
                      ' X485 with any command, then the RM485 read.
                      Assert.Equal("WX485", Ct(NextReq(b)))
                      Assert.Equal("X485", NextReq(b).Tag)
                      Assert.Equal("RM485", Ct(NextReq(b)))
                      Assert.True(TestBoard.WaitFor(Function() f.txtNumeroSchede.Text = "2"))
                      Assert.Equal({"TASTIERA", "-", "ESPANSIONE 8 In 8 Out", "ESPANSIONE 8 In 8 Out", "-"},
                                   {f.txtExp1.Text, f.txtExp2.Text, f.txtExp5.Text, f.txtExp6.Text, f.txtExp7.Text})
                  End Sub, sync:=True)
    End Sub

    ''' <summary>
    ''' The debug page (TabPage4), which the remote service's command-line start shows
    ''' (SistemaTabDisplay(True)) as the debug password does: its buttons as that user clicks them.
    ''' </summary>
    <PtyFact>
    Public Sub DebugPageReadsWritesAndQueriesTargetsAndBlocks()
        WithBoard(Sub(f, b)
                      ' Target, index and item count go out unchanged as the R frame's tag, index
                      ' and count.
                      f.txtTarget.Text = "ASTO" : f.txtix.Text = "0" : f.txtnitem.Text = "1"
                      Ui.Click(f.btnRdTarget)
                      Dim r = NextReq(b)
                      Assert.Equal({"RASTO", "0", "1"}, {Ct(r), r.Index.ToString(), r.Count.ToString()})
                      Assert.True(TestBoard.WaitFor(Function() f.lbl_Warning.Text.EndsWith("READ OK")), f.lbl_Warning.Text)
                      ' txtV1 is the value and txtlng the length in bytes, so value 7 with length
                      ' 1 gives the data {7}.
                      f.txtV1.Text = "7" : f.txtlng.Text = "1"
                      Ui.Click(f.btnWrTarget)
                      AssertW(b, "ASTO", {7})
                      Assert.True(TestBoard.WaitFor(Function() f.lbl_Warning.Text.EndsWith("WRITE OK")), f.lbl_Warning.Text)
                      ' "?" (its frame has the long header of the ID3X protocol): the board's answer carries the signal group (6: low field)
                      f.rbID3X.Checked = True
                      ' The board answers "?" from this record with the single byte 6, which
                      ' lblCampo shows as the low field.
                      b.Records("?") = {6}
                      f.txtTarget.Text = "?"
                      Ui.Click(f.btnRdTarget)
                      Assert.Equal("?"c, NextReq(b).Cmd)
                      Assert.True(TestBoard.WaitFor(Function() f.lblCampo.Text = "Campo" & vbCrLf & "BASSO"), f.lblCampo.Text)
                      ' one block of the parameters each
                      Dim tags = {"TELc", "GPRS", "INMd", "AMEn", "WSBt"}, btns = {f.btk1, f.btk2, f.btk3, f.btk4, f.btk5}
                      ' Each of btk1 to btk5 reads one tag, paired by position with the tags
                      ' array.
                      For i = 0 To 4
                          ' The text is built before the click and captured by the lambda, so each
                          ' pass waits for its own "Blocco n OK".
                          Dim done = "Blocco " & (i + 1).ToString() & " OK"
                          Ui.Click(btns(i))
                          Assert.Equal("R" & tags(i), Ct(NextReq(b)))
                          Assert.True(TestBoard.WaitFor(Function() f.lbl_Warning.Text.Contains(done)), f.lbl_Warning.Text)
                      Next
                      ' the transparent presets, then the write that opens the modem
                      Ui.Click(f.btnSetTranspIOT)
                      ' The IoT preset fills target @xx@ and value 2. The GSM preset then changes
                      ' the value, and its write sends {1}, after which GSMTRANSPARENTON must turn
                      ' true.
                      Assert.Equal({"@xx@", "2"}, {f.txtTarget.Text, f.txtV1.Text})
                      Ui.Click(f.btnSetTranspGsm)
                      Ui.Click(f.btnWrTarget)
                      AssertW(b, "@xx@", {1})
                      Assert.True(TestBoard.WaitFor(Function() f.GSMTRANSPARENTON))
                  End Sub, sync:=True, read:=True)
    End Sub

    ''' <summary>In debug mode (set here as the password sets it) the DEBUG page stays, once, through a read and a view switch.</summary>
    <PtyFact>
    Public Sub DebugPageStaysThroughReadAndViewSwitch()
        WithBoard(Sub(f, b)
                      ' myDEBUG is set directly in place of the password.
                      f.myDEBUG = True
                      ReadAll(f, b)
                      Assert.True(f.TabControl1.TabPages.Contains(f.TabPage4))
                      f.chkCentrale.Checked = False
                      ' Unchecking chkCentrale switches the view. Single requires TabPage4 to
                      ' appear exactly once, neither dropped nor added twice.
                      Assert.Single(f.TabControl1.TabPages.Cast(Of TabPage)().Where(Function(p) p Is f.TabPage4))
                  End Sub, sync:=True)
    End Sub

    ''' <summary>The modem behind the board in transparent mode: a few AT answers.</summary>
    Private Shared Function Modem(fr As Byte()) As Byte()
        ' Trim drops the line ending, so each line matches its case by the bare command.
        Dim l = System.Text.Encoding.ASCII.GetString(fr).Trim()
        Dim a As String = Nothing
        Select Case l
            Case "AT" : a = "AT" & vbCr & vbCrLf & "OK" & vbCrLf
            Case "AT+CSQ" : a = vbCrLf & "+CSQ: 18,0" & vbCrLf & vbCrLf & "OK" & vbCrLf
            Case "AT+COPS?" : a = vbCrLf & "+COPS: 0,0,""TIM""" & vbCrLf & vbCrLf & "OK" & vbCrLf
            Case "AT$I=10" : a = "0012ABCD" & vbCrLf
            Case "AT$I=11" : a = "5A5A00C3F1E2D3C4" & vbCrLf
        End Select
        ' Any AT$SF= line gets OK whatever its payload. This test runs after the Select, so it
        ' also covers lines no case matched.
        If l.StartsWith("AT$SF=") Then a = vbCrLf & "OK" & vbCrLf
        ' Lines with no answer yield Nothing, not an empty byte array.
        Return If(a Is Nothing, Nothing, System.Text.Encoding.ASCII.GetBytes(a))
    End Function

    <PtyFact>
    Public Sub GsmCellTestThroughTheTransparentModem()
        WithBoard(Sub(f, b)
                      ' From here Modem gives the board its answers to the text frames it
                      ' receives.
                      b.OnText = AddressOf Modem
                      Ui.Click(f.btnCellScan)
                      Assert.True(Shown(f.pnlScan))
                      ' btnWT turns transparency on with the same write of {1} to @xx@ that the
                      ' GSM preset sends on the debug page.
                      Ui.Click(f.btnWT)
                      AssertW(b, "@xx@", {1})
                      Assert.True(TestBoard.WaitFor(Function() f.GSMTRANSPARENTON))
                      f.rbRssi.Checked = True
                      Ui.Click(f.btnCSQ)
                      ' With rbRssi checked, btnCSQ sends AT+CSQ, and the modem's reply must
                      ' appear in txtRispAT.
                      Assert.True(TestBoard.WaitFor(Function() f.txtRispAT.Text.Contains("+CSQ: 18,0")))
                      f.txtAT.Text = "AT+COPS?"
                      Ui.Click(f.btnAT)
                      Assert.True(TestBoard.WaitFor(Function() f.txtRispAT.Text.Contains("+COPS: 0,0,""TIM""")))
                      ' the scan listens 16 s; this modem (4G) lists no cells for a plain AT
                      Ui.Click(f.btnNewSCan)
                      ' The no-result message may take up to 20. The board's logged lines must
                      ' include a plain AT ended by CR LF, which the scan sent.
                      Assert.True(TestBoard.WaitFor(Function() f.lbl_Warning.Text = "Ricerca senza risultato - riprovare...", 20))
                      Assert.Contains("AT" & vbCrLf, b.Lines)
                      Ui.Click(f.Button12)
                      Assert.False(f.pnlScan.Visible)
                      Assert.StartsWith("FINE PROCEDURA DI SCANSIONE CELLE", f.lbl_Warning.Text)
                  End Sub, sync:=True, read:=True)
    End Sub

    <PtyFact>
    Public Sub IotCheckReadsIdAndPacThenSendsTheTestMessage()
        WithBoard(Sub(f, b)
                      b.OnText = AddressOf Modem
                      Ui.Click(f.btnCheckIoT)
                      ' The IoT check opens transparency with value 2, then queries the ID
                      ' (AT$I=10) and the PAC (AT$I=11), filling txtidnb and txtIDPACK.
                      AssertW(b, "@xx@", {2})
                      Assert.True(TestBoard.WaitFor(Function() f.txtIDPACK.Text <> ""))
                      Assert.Equal({"0012ABCD", "5A5A00C3F1E2D3C4"}, {f.txtidnb.Text, f.txtIDPACK.Text})
                      Ui.Click(f.btnTxNB)
                      Assert.True(TestBoard.WaitFor(Function() f.lblAT.Text.Contains("OK")))
                      ' The test message must be exactly this AT$SF= line ended by CR alone,
                      ' unlike the CR LF lines the scan and queries send.
                      Assert.Contains("AT$SF=00393000025A000000000000" & vbCr, b.Lines)
                      Ui.Click(f.btnSendIDPACK)
                      Assert.True(TestBoard.WaitFor(Function() f.txtIDPACK.Text = "5A5A00C3F1E2D3C4"))
                      ' the ID, and after it the PAC again
                      Ui.Click(f.btnSendIDCODE)
                      ' By now the PAC query has gone out three times: for the check, for
                      ' btnSendIDPACK, and after the ID query here. A count of 3 shows the ID was
                      ' followed by the PAC.
                      Assert.True(TestBoard.WaitFor(Function() f.txtidnb.Text = "0012ABCD" AndAlso b.Lines.Where(Function(l) l = "AT$I=11" & vbCrLf).Count() = 3))
                      Ui.Click(f.btnCloseIoT)
                      Assert.False(f.pnlTestIoT.Visible)
                  End Sub, sync:=True, read:=True)
    End Sub

    ''' <summary>Answers the windows a job opens: the firmware file dialog with Path; message boxes closed, their count kept.</summary>
    Private Class Answer
        Implements IDisposable
        ''' <summary>
        ''' Path is read on each tick, so a test can change it between file dialogs.
        ''' </summary>
        Public Path As String
        Public Boxes As Integer
        ''' <summary>
        ''' A Windows Forms timer ticks on the UI thread every 200 ms, even while a modal dialog or
        ''' message box runs its own message loop. That is how the open windows get answered.
        ''' </summary>
        ReadOnly t As New Timer With {.Interval = 200}
        ''' <summary>
        ''' The dialog last filled, so a dialog that stays open over several ticks is filled only
        ''' once.
        ''' </summary>
        Dim answered As Form

        Sub New()
            AddHandler t.Tick, AddressOf Tick
            t.Start()
        End Sub

        ''' <summary>
        ''' Every descendant of c, depth first, with each control followed by its own descendants.
        ''' </summary>
        Shared Function All(c As Control) As IEnumerable(Of Control)
            Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(All(x)))
        End Function

        Sub Tick(s As Object, e As EventArgs)
            ' ToList copies the open forms first, because closing a box inside the loop changes
            ' Application.OpenForms.
            For Each fm In Application.OpenForms.Cast(Of Form)().ToList()
                If fm.Text = "Scelta File per Upload Firmware" AndAlso fm IsNot answered Then
                    answered = fm
                    ' the dialog's own name box and Open button, clicked after this tick so the timer goes on
                    All(fm).OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = Path
                    ' The Open button is found by its text with the mnemonic & removed.
                    Dim ok = All(fm).OfType(Of Button)().First(Function(c) c.Text.Replace("&", "") = "Open")
                    ' BeginInvoke queues the click, so Tick returns before the dialog closes and
                    ' the timer keeps ticking.
                    fm.BeginInvoke(New MethodInvoker(AddressOf ok.PerformClick))
                ElseIf fm.GetType().Name = "MessageBoxForm" Then
                    Boxes += 1
                    fm.Close()
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            t.Dispose()
        End Sub
    End Class

    ''' <summary>A firmware file: bytes 0-3 the CRC (reversed) of the FF-padded image as the program checks it.</summary>
    Private Shared Function Fw(dir As String, name As String, size As Integer, goodCrc As Boolean) As String
        ' 128001 bytes (VB bounds are inclusive) filled with FF, the padding the summary says the
        ' check uses.
        Dim img(128000) As Byte
        For i = 0 To img.Length - 1
            img(i) = &HFF
        Next
        Dim data(size - 1) As Byte
        ' Random is seeded with the size, so a given size yields the same bytes on every run.
        Call New Random(size).NextBytes(data)
        ' Bytes 0-3 stay FF in the image, so the CRC is taken without the file's own header.
        Array.Copy(data, 4, img, 4, size - 4)
        Dim crc(3) As Byte
        Call New clsCripto().CalcCRC(img, crc, 114687, True)
        For i = 0 To 3
            ' The CRC is stored reversed: crc(3) goes to byte 0 and crc(0) to byte 3.
            data(i) = crc(3 - i)
        Next
        ' A bad file flips the lowest bit of byte 0, so its header no longer matches the CRC of
        ' the unchanged image.
        If Not goodCrc Then data(0) = CByte(data(0) Xor 1)
        Dim p = IO.Path.Combine(dir, name)
        IO.File.WriteAllBytes(p, data)
        Return p
    End Function

    ''' <summary>The folder the program's file dialog opens (PathFwDir), where the user puts the firmware.</summary>
    Private Shared Function FwDir() As String
        ' Assigning to the function's name sets its return value. CreateDirectory does nothing
        ' when the folder already exists.
        FwDir = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "TorvaDor\RALRINIA-4G\Firmware")
        IO.Directory.CreateDirectory(FwDir)
    End Function

    <Fact>
    Public Sub FirmwareUploadOverUsbChecksTheFileThenSendsIt()
        Dim dir = FwDir()
        Dim good = Fw(dir, "FwLteGL-a.BIN", 70000, True)
        ' got collects every block the loader receives, placed at its address; blocks counts them.
        Dim got(69999) As Byte, blocks = 0
        Try
            WithBoard(Sub(f, b)
                          ' the board's loader: request (86), block (90: count, address, data), execute (89); each answered 'O'
                          b.OnText = Function(fr)
                                         ' A loader frame has the command in byte 0, the data
                                         ' count in bytes 1-2 low byte first, the address as an
                                         ' Int32 in bytes 3-6, and the data from byte 7.
                                         If fr(0) = 90 Then
                                             Array.Copy(fr, 7, got, BitConverter.ToInt32(fr, 3), fr(1) + 256 * fr(2))
                                             blocks += 1
                                         End If
                                         ' Request (86), execute (89) and block (90) frames are
                                         ' answered with their own command, 79 ('O') and four
                                         ' zeros. Any other frame gets Nothing.
                                         Return If({86, 89, 90}.Contains(fr(0)), New Byte() {fr(0), 79, 0, 0, 0, 0}, Nothing)
                                     End Function
                          Using ans As New Answer()
                              Ui.Click(f.btnUpLoadFw)
                              Assert.True(Shown(f.pnlUpLoad))
                              ans.Path = Fw(dir, "FwLteGL-b.BIN", 70000, False)
                              Ui.Click(f.btnSelectFIle)
                              ' File b carries the flipped CRC bit, so it is refused on the label.
                              Assert.Equal("FILE NON VALIDO!", f.lblWarnUpLoad.Text)
                              ' a wrong size is told in a box and leaves no length and no file
                              ans.Path = Fw(dir, "FwLteGL-c.BIN", 60000, True)
                              Ui.Click(f.btnSelectFIle)
                              ' After the bad-CRC file and the 60000-byte file, two boxes have
                              ' been closed and both the length and name fields are empty. The
                              ' 70000-byte file is accepted below.
                              Assert.Equal({2, 0, 0}, {ans.Boxes, f.txtFileLength.Text.Length, f.txtFileName.Text.Length})
                              ans.Path = good
                              Ui.Click(f.btnSelectFIle)
                              Assert.Contains("FILE VALIDO PRONTO PER LA PROCEDURA DI UPLOAD", f.lblWarnUpLoad.Text)
                              Assert.Equal("70000", f.txtFileLength.Text)
                              Ui.Click(f.btnSendU)
                              ' Sending first writes MUTE with 300 as the bytes BitConverter gives
                              ' for it.
                              AssertW(b, "MUTE", BitConverter.GetBytes(300))
                              Assert.True(TestBoard.WaitFor(Function() f.lblWarnUpLoad.Text.StartsWith("PERIFERICA PRONTA.")))
                              ' At 1024 bytes per block, 70000 bytes need 69 blocks: 68 full ones
                              ' (69632 bytes) and one of 368.
                              f.txtBlockFileUp.Text = "1024"
                              Ui.Click(f.btnStartUpLoad)
                              Assert.True(TestBoard.WaitFor(Function() f.lblWarnUpLoad.Text.StartsWith("UPLOAD TERMINATO CORRETTAMENTE."), 60), f.lblWarnUpLoad.Text)
                              ' Every block landed at its address, so the rebuilt bytes equal the
                              ' whole file, CRC header included.
                              Assert.Equal(IO.File.ReadAllBytes(good), got)
                              Assert.Equal(69, blocks)
                              Ui.Click(f.btnCloseUpLoad)
                              Assert.False(f.pnlUpLoad.Visible)
                              ' Still 2: the good file, the upload and closing the panel opened no
                              ' further box.
                              Assert.Equal(2, ans.Boxes)
                          End Using
                      End Sub, sync:=True, read:=True)
        Finally
            ' Runs even when the test fails, removing the three files but keeping the folder.
            For Each n In {"a", "b", "c"}
                IO.File.Delete(IO.Path.Combine(dir, "FwLteGL-" & n & ".BIN"))
            Next
        End Try
    End Sub

    <Fact>
    Public Sub FirmwareUploadOverTheWebLinkSendsTheBlocksInFrames()
        Dim good = Fw(FwDir(), "FwLteGL-w.BIN", 70000, True)
        Dim got(69999) As Byte
        Try
            Ui.Run(Sub()
                       Dim f = TestBoard.StartForm()
                       Try
                           Ui.Click(f.btnOkView)
                           f.chkCentrale.Checked = True
                           ' The web board is built on the already started form. The answerer
                           ' holds the good file from the start, so the first select needs no
                           ' change of Path.
                           Using b = TestBoard.OnWeb(f), ans As New Answer With {.Path = good}
                               b.Records("VERS") = System.Text.Encoding.ASCII.GetBytes("5U42" & vbNullChar)
                               ReadAll(f, b)
                               Ui.Click(f.btnUpLoadFw)
                               Ui.Click(f.btnSelectFIle)
                               Ui.Click(f.btnSendU)
                               Assert.Equal("WMUTE", Ct(NextReq(b)))
                               ' on the web link the loader's commands go in 'u' frames: request, then timeout "T" (txtTOUpLoad / 10)
                               Dim r = NextReq(b)
                               Assert.Equal("u"c, r.Cmd)
                               ' The request is 117 ('u') alone. The next frame is 'T' (84)
                               ' followed by 100 as a little-endian Int32, derived from the
                               ' timeout field divided by ten.
                               Assert.Equal(New Byte() {117}, r.Data)
                               Assert.Equal(New Byte() {84, 100, 0, 0, 0}, NextReq(b).Data)
                               Assert.True(TestBoard.WaitFor(Function() f.lblWarnUpLoad.Text.StartsWith("PERIFERICA PRONTA.")))
                               f.txtBlockFileUp.Text = "1024"
                               Ui.Click(f.btnStartUpLoad)
                               Assert.True(TestBoard.WaitFor(Function() f.lblWarnUpLoad.Text.StartsWith("UPLOAD TERMINATO CORRETTAMENTE."), 60), f.lblWarnUpLoad.Text)
                               ' blocks (119: count, address, data), then the end (120)
                               Dim frames = b.Taken.Select(Function(x) x.Data).ToList()
                               ' Only the upload's frames remain in Taken, because NextReq took
                               ' the earlier ones: 69 block frames (119), then the end frame
                               ' {120}, 70 in all.
                               For Each p In frames.Take(69)
                                   Assert.Equal(119, CInt(p(0)))
                                   Array.Copy(p, 7, got, BitConverter.ToInt32(p, 3), p(1) + 256 * p(2))
                               Next
                               Assert.Equal(New Byte() {120}, frames.Last())
                               Assert.Equal(70, frames.Count)
                               Assert.Equal(IO.File.ReadAllBytes(good), got)
                               ' the first block, refused again after its one resend, stops the upload
                               b.LoaderAnswer = Function(q) If(q.Data(0) = 119 AndAlso BitConverter.ToInt32(q.Data, 3) = 0, "F"c, "O"c)
                               ' With the loader now answering 'F' to the block at address 0 and
                               ' 'O' to everything else, the first block is refused every time.
                               ' Selecting again reuses the good path and starts a second upload
                               ' of the same file.
                               Ui.Click(f.btnSelectFIle)
                               Ui.Click(f.btnSendU)
                               Assert.True(TestBoard.WaitFor(Function() f.lblWarnUpLoad.Text.StartsWith("PERIFERICA PRONTA.")))
                               Ui.Click(f.btnStartUpLoad)
                               ' The refused first block, sent once more and refused again, must
                               ' end the upload with "UPLOAD INTERROTTO".
                               Assert.True(TestBoard.WaitFor(Function() f.lblWarnUpLoad.Text.StartsWith("UPLOAD INTERROTTO"), 60), f.lblWarnUpLoad.Text)
                           End Using
                       Finally
                           f.Close()
                       End Try
                   End Sub)
        Finally
            ' The web test's file is deleted even when the test fails.
            IO.File.Delete(good)
        End Try
    End Sub
End Class
