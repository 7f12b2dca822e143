Imports System.IO.Ports
Imports System.Windows.Forms
Imports RALRINIA

''' <summary>A theory on a socat pty pair (see PtyFact).</summary>
Public Class PtyTheoryAttribute
    Inherits TheoryAttribute
    Public Sub New()
        ' Same skip rule as PtyFact, for theories: with no MONO_CONFIG, xUnit reports the theory
        ' as skipped instead of running it on a port that cannot open.
        If String.IsNullOrEmpty(Environment.GetEnvironmentVariable("MONO_CONFIG")) Then Skip = "MONO_CONFIG not set (see stubs/serial/monoconfig.sh)"
    End Sub
End Class

''' <summary>The USB link from the program's start, board side played by TestBoard.</summary>
<Collection("UI")>
Public Class UsbJobsTests

    Friend Shared Function PortOpen(f As formBase) As Boolean
        ' SerialPortLocal is private, so it is read by reflection. If the field is renamed,
        ' GetField returns Nothing and GetValue then throws, which breaks every test that calls
        ' PortOpen.
        Dim p = CType(GetType(formBase).GetField("SerialPortLocal", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), SerialPort)
        ' A port that was never created counts as closed, just like one that exists but is not
        ' open.
        Return p IsNot Nothing AndAlso p.IsOpen
    End Function

    Private Shared Function UsbIconOn(f As formBase) As Boolean
        Dim par = f.btnUsb_Blue.Parent
        ' Both icons have the same parent, and in the parent's Controls the lower child index is
        ' drawn in front. So the blue icon ahead of the gray one means the USB icon shows as on.
        Return par.Controls.GetChildIndex(f.btnUsb_Blue) < par.Controls.GetChildIndex(f.btnUsb_Gray)
    End Function

    ''' <summary>The form and the board, the USB search done.</summary>
    Private Shared Sub WithUsb(b As TestBoard, job As Action(Of formBase))
        Ui.Run(Sub()
                   Dim f = TestBoard.StartForm()
                   Try
                       ' Clicking the gray icon starts the USB search, and the job runs only once
                       ' Click returns.
                       Ui.Click(f.btnUsb_Gray)
                       job(f)
                   Finally
                       ' Finally closes the form even when an assertion in the job throws, so a
                       ' failing test does not leave its form open for the next test in the "UI"
                       ' collection.
                       f.Close()
                   End Try
               End Sub)
    End Sub

    <PtyFact>
    Public Sub UsbSearchOpensTheBoardsPort()
        Using b As New TestBoard()
            ' Plug must come before the search, since the search looks for the board's line in
            ' PnpFile.
            b.Plug()
            WithUsb(b, Sub(f)
                           Assert.True(PortOpen(f))
                           Assert.True(UsbIconOn(f))
                           Assert.Equal("SERVICE TRAMITE CONNESSIONE LOCALE USB", f.lbl_Warning.Text)
                       End Sub)
        End Using
    End Sub

    <PtyFact>
    Public Sub SyncFillsCodeAndIdentFromTheBoard()
        Using b As New TestBoard()
            b.Plug()
            WithUsb(b, Sub(f)
                           Ui.Click(f.btnSync)
                           ' The expected text here and the code below come from TestBoard's
                           ' default Ident and Code fields. If those fields change, these
                           ' assertions must change with them.
                           Assert.True(TestBoard.WaitFor(Function() f.lblIdent.Text = "12345678"))
                           Assert.Equal("12345", f.txtCodice.Text)
                           Assert.Equal("RX Ack a Sync", f.lbl_Warning.Text)
                       End Sub)
        End Using
    End Sub

    <PtyFact>
    Public Sub UnplugClosesThePortAndPlugFindsItAgain()
        Using b As New TestBoard()
            b.Plug()
            WithUsb(b, Sub(f)
                           ' Unplug empties PnpFile. WaitFor pumps UI messages, giving the form
                           ' the chance to notice the device is gone and close its port.
                           b.Unplug()
                           Assert.True(TestBoard.WaitFor(Function() Not PortOpen(f)))
                           Assert.Equal("Assenza connessione USB con la scheda", f.lbl_Warning.Text)
                           Assert.False(UsbIconOn(f))
                           b.Plug()
                           Assert.True(TestBoard.WaitFor(Function() f.lbl_Warning.Text.Contains("Cliccare sull'icona di <Sync>")))
                           Assert.True(PortOpen(f))
                           Assert.True(UsbIconOn(f))
                       End Sub)
        End Using
    End Sub

    <PtyFact>
    Public Sub CloseComClosesThePort()
        Using b As New TestBoard()
            b.Plug()
            WithUsb(b, Sub(f)
                           Ui.Click(f.btnOkView)
                           ' btnCloseCom is asserted visible only after btnOkView is clicked, so
                           ' the click below reaches a shown button.
                           Assert.True(BoardJobs2Tests.Shown(f.btnCloseCom))
                           Ui.Click(f.btnCloseCom)
                           ' This is checked at once, without WaitFor, so the port must already be
                           ' closed when Click returns.
                           Assert.False(PortOpen(f))
                           Assert.False(UsbIconOn(f))
                           Assert.StartsWith("Chiusura COM-USB", f.lbl_Warning.Text)
                       End Sub)
        End Using
    End Sub

    <PtyFact>
    Public Sub Button4SendsTheLine()
        Using b As New TestBoard()
            b.Plug()
            WithUsb(b, Sub(f)
                           f.TextBox3.Text = "AT+CSQ"
                           Ui.Click(f.Button4)
                           Dim line As String = Nothing
                           ' The text does not start with 0x16 or 0xE9, so TestBoard.Handle adds
                           ' its bytes to Lines as ASCII. The whole line must arrive in one write,
                           ' since the board ends a frame at a 60 ms silence.
                           Assert.True(b.Lines.TryTake(line, 3000))
                           Assert.Equal("AT+CSQ" & vbCrLf, line)
                       End Sub)
        End Using
    End Sub

    <PtyFact>
    Public Sub SearchWithNoBoardSaysSo()
        Using b As New TestBoard()
            ' With no Plug, PnpFile stays the empty file made by GetTempFileName, so the search
            ' finds no board.
            WithUsb(b, Sub(f)
                           Assert.False(PortOpen(f))
                           Assert.Equal("Non è presente nessuna connessione USB.", f.lbl_Warning.Text)
                       End Sub)
        End Using
    End Sub
End Class
