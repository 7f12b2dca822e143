Imports System.Drawing
Imports System.Text
Imports System.Windows.Forms
Imports RALRINIA

''' <summary>The first jobs over USB from the program's start: read all, write, pause, status.</summary>
<Collection("UI")>
Public Class BoardJobsTests

    Private Shared Function Z(s As String) As Byte()
        Return Encoding.ASCII.GetBytes(s & ChrW(0))
    End Function

    ''' <summary>A 4G (or 2G) board with a version, a phone, an APN and input modes.</summary>
    Private Shared Function NewBoard(Optional tipo2G As Boolean = False) As TestBoard
        Dim b As New TestBoard()
        b.Records("VERS") = Z(If(tipo2G, "4U01", "5U42"))
        b.Records("FWnt") = Encoding.ASCII.GetBytes("7670")
        b.Records("TELc") = Z("+393331112222").Concat(Z("")).Concat(Z("")).Concat(Z("")).ToArray()
        b.Records("GPap") = Z("ibox.tim.it")
        b.Records("WRKm") = {2}     ' modem on
        b.Records("SMSn") = {10}    ' 10 SMS to the server
        b.Records("SMSt") = {24}    ' a day
        b.Records("ID3M") = {0}     ' not ID3: the form shows pnlStartx
        b.Records("TIME") = {10, 20, 30, 4, 16, 12, 26} ' its clock: h, m, s, weekday, day, month, year
        b.Records("INMd") = Enumerable.Repeat(CByte(1), If(tipo2G, 64, 16)).ToArray()
        If tipo2G Then b.Records("ARMk") = Enumerable.Repeat(CByte(1), 192).ToArray() ' no area masks: no "HOME" box at Write
        If Not tipo2G Then b.Sizes("INMd") = 16 : b.Sizes("INFg") = 64 : b.Sizes("INAc") = 32
        b.Plug()
        Return b
    End Function

    ''' <summary>The form, full size as a user has it, on the board's USB link; job runs on the UI thread.</summary>
    Private Shared Sub OnUsb(job As Action(Of formBase), Optional tipo2G As Boolean = False)
        Ui.Run(Sub()
                   Dim f = TestBoard.StartForm()
                   Try
                       Ui.Click(If(tipo2G, f.lbl2G, f.lbl4G)) ' the board's type, chosen on the start panel
                       Ui.Click(f.btnExpand)
                       Ui.Click(f.btnUsb_Gray)
                       job(f)
                   Finally
                       f.Close()
                   End Try
               End Sub)
    End Sub

    ' The last words of a read, after the form shows the values.
    Private Shared Function Read(f As formBase) As Boolean
        Ui.Click(f.btnRead)
        Return TestBoard.WaitFor(Function() f.lbl_Warning.Text.StartsWith("Read Blocco 5 OK" & vbCrLf & "LETTURA PARAMETRI COMPLETATA"), 30)
    End Function

    ' The tags of the 'W' frames of one write.
    Private Shared Function Write(f As formBase, b As TestBoard) As List(Of String)
        While b.Taken.TryTake(Nothing) : End While
        Ui.Click(f.btnWrite)
        Assert.True(TestBoard.WaitFor(Function() f.lbl_Warning.Text = "SCRITTURA PARAMETRI COMPLETATA!", 30), f.lbl_Warning.Text)
        Return b.Taken.Where(Function(r) r.Cmd = "W"c).Select(Function(r) r.Tag).ToList()
    End Function

    <PtyTheory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub ReadAllShowsTheBoardsValues(tipo2G As Boolean)
        Using b = NewBoard(tipo2G)
            ' The phones' flags padded past their count; a keep-alive just before the first answer.
            b.Records("TELF") = {2, 0, 0, 0, 0, 0, 0, 0}
            b.BeforeRead = Sub()
                               b.BeforeRead = Nothing
                               b.Send({&HAA, 1, 2, 3, 4, &H55})
                               Threading.Thread.Sleep(400)
                           End Sub
            OnUsb(Sub(f)
                      Assert.True(Read(f), f.lbl_Warning.Text)
                      Assert.Equal("MUTE", b.NextReq().Tag)
                      Assert.True(f.chkSms1.Checked)
                      Assert.Equal("+393331112222", f.txtPhone1.Text)
                      Assert.Equal("ibox.tim.it", f.txtApn.Text)
                      Assert.Equal(inmod.md1, f.dgw1.Rows(0).Cells(2).Value)
                      Assert.Equal(New Date(2026, 12, 16, 10, 20, 30).ToString(), f.lblDataTime.Text)
                      Assert.True(f.readDone)
                  End Sub, tipo2G)
        End Using
    End Sub

    <PtyTheory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub WriteSendsOnlyTheChangedTargets(tipo2G As Boolean)
        Using b = NewBoard(tipo2G)
            OnUsb(Sub(f)
                      ' a first write sends what the form sets itself (the test board lacks most tags)
                      Assert.True(Read(f), f.lbl_Warning.Text)
                      Write(f, b)
                      Assert.True(Read(f), f.lbl_Warning.Text)
                      f.txtPhone1.Text = "+393339998888"
                      f.txtApn.Text = "web.omnitel.it"
                      f.dgw1.Rows(2).Cells(2).Value = inmod.md2
                      ' also sent: on 4G ARMk, INFg and INAc at every write (wider than the 4G board's);
                      ' on 2G DTTO and CNTO, re-encoded for the GPRS keep-alive the first write set
                      Dim always = If(tipo2G, {"DTTO", "CNTO"}, {"ARMk", "INFg", "INAc"})
                      Assert.Equal({"TELc", "GPap", "INMd"}, Write(f, b).Except(always))
                      Assert.True(Read(f), f.lbl_Warning.Text)
                      Assert.Equal("+393339998888", f.txtPhone1.Text)
                      Assert.Equal("web.omnitel.it", f.txtApn.Text)
                      Assert.Equal(inmod.md2, f.dgw1.Rows(2).Cells(2).Value)
                  End Sub, tipo2G)
        End Using
    End Sub

    <PtyFact>
    Public Sub PauseSendsMuteForTheMinutesSet()
        Using b = NewBoard()
            OnUsb(Sub(f)
                      Assert.True(Read(f), f.lbl_Warning.Text)
                      While b.Taken.TryTake(Nothing) : End While
                      f.txtTimeMute.Text = "20"
                      Ui.Click(f.btnPause)
                      Dim r = b.NextReq()
                      Assert.Equal("MUTE", r.Tag)
                      Assert.Equal(1200UI, BitConverter.ToUInt32(r.Data, 0))
                      Assert.True(TestBoard.WaitFor(Function() f.lbl_Warning.Text = "Comando Eseguito!"), f.lbl_Warning.Text)
                      Assert.Null(b.NextReq(500))
                  End Sub)
        End Using
    End Sub

    <PtyFact>
    Public Sub GeneralStatusShowsZonesOutputsSirensSupplyAndInputs()
        Using b = NewBoard()
            Dim zn(63) As Byte
            zn(56) = 1          ' table 7: zone 1 in alarm
            zn(48) = 2          ' table 6: zone 2 excluded
            b.Records("ZNst") = zn
            b.Records("OTst") = Enumerable.Repeat(CByte(255), 1).Concat(New Byte(30) {}).ToArray()
            b.Records("SRin") = {2}             ' external siren disabled
            b.Records("ACst") = {1}             ' mains missing
            b.Records("BTst") = {1}             ' battery low
            b.Records("TPst") = {255}           ' tamper
            b.Records("ALst") = {1}             ' LAN down
            b.Records("INst") = Enumerable.Repeat(CByte(255), 1).Concat(New Byte(14) {}).ToArray()
            OnUsb(Sub(f)
                      Ui.Click(f.btnGlobal)
                      Assert.True(TestBoard.WaitFor(Function() f.lbl_Warning.Text = "Invio comando riuscito"), f.lbl_Warning.Text)
                      Dim red = ColorTranslator.FromHtml("#FF0000"), green = ColorTranslator.FromHtml("#9ACD32")
                      Assert.Equal(red, f.lblZone_Array(0).BackColor)
                      Assert.Equal(Color.White.ToArgb(), f.lblZone_Array(1).BackColor.ToArgb())
                      Assert.Equal(green, f.lblZone_Array(2).BackColor)
                      Assert.Equal(red, f.lblOutput_Array(0).BackColor)
                      Assert.Equal(green, f.lblOutput_Array(1).BackColor)
                      Assert.Equal("Abilitata", f.lblSirIntAb.Text)
                      Assert.Equal("Disattivata", f.lblSirExtAb.Text)
                      Assert.Equal(red, f.lblAC.BackColor)
                      Assert.Equal(red, f.lblBatt.BackColor)
                      Assert.Equal(red, f.lblTamper.BackColor)
                      Assert.Equal(red, f.lblLAN.BackColor)
                      Assert.Equal(green, f.lblGPRS.BackColor)
                      Assert.Equal("ALLARME", f.lblInput1.Text)
                      Assert.Equal("REGOLARE", f.lblInput2.Text)
                  End Sub)
        End Using
    End Sub
End Class
