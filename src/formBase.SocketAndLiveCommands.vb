' Handles the remote-service socket server and the buttons that send I/O commands to the device.
' Each command button first passes CheckPreliminary, then stores an operation code in subCaseIo.
' When not connected, it routes through btnSync_Click with nxtStatusIO set to the state to resume.
' When already connected, it sets caseStatusIO to 60 and calls SetHandlerIO, which raises
' evIOMessage. The Start/Stop caption of btnSocket holds the server state, and closesocket resets
' it along with WebSelect, which CheckPreliminary reads.
Imports System.IO
Imports System.Net.Sockets
Imports RALRINIA.cmdQueued
Imports RALRINIA.myGlobal
Imports System.Net


Partial Public Class formBase
    Inherits Form

    ''' <summary>
    ''' Return 0 converts to False. Passing needs a selected file name and a live connection, and
    ''' the missing-connection case also closes the firmware upload.
    ''' </summary>
    Private Function CheckStatusUp() As Boolean
        If txtFileName.Text = "" Then
            lblWarnUpLoad.Text = "NON E' STATO SELEZIONATO NESSUN FILE DA TRASFERIRE!"
            Return 0
        End If
        If Not connected Then
            lblWarnUpLoad.Text = "PRIMA DI EFFETTUARE L'UPLOAD OCCORRE LA CONNESSIONE" & vbCrLf & "PRELIMINARE CON LA PERIFERICA"
            CloseUpLoadFW()
            Return 0
        End If
        Return True
    End Function
    ''' <summary>
    ''' Return Nothing in a Boolean function yields False, so an open database panel blocks every
    ''' command. Outside web mode, a failed local connection check also disables upload.
    ''' </summary>
    Private Function CheckPreliminary() As Boolean
        If pnlDB.Visible Then
            WrWarn("Blocco per consultazione Database")
            Return Nothing
        End If
        If Not WebSelect AndAlso Not ConnLocalCheck() Then
            DisableUpload()
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' Protocol code 3 is sent when rbID3X is checked, otherwise 0. While TimerLife runs and
    ''' caseStatusIO is not 25, each call adds 20000 ms to its interval, so an interval of 5000
    ''' becomes 25000, then 45000 on a second call.
    ''' </summary>
    Private Sub SetHandlerIO(ByVal tout As Integer)
        Dim wbProt As Integer = 3

        If Not rbID3X.Checked Then
            wbProt = 0
        End If
        If TimerLife.Enabled AndAlso caseStatusIO <> 25 Then TimerLife.Interval += 20000
        RaiseEvent evIOMessage(Nothing, wbProt, Nothing, memoLastIPEnd, memoLastID)
    End Sub
    ''' <summary>
    ''' Unparsable text throws and is swallowed, leaving txtIP unchanged. Empty text keeps the
    ''' previous sAddr and rewrites it into txtIP.
    ''' </summary>
    Private Sub lsbIP_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lsbIP.SelectedIndexChanged
        Dim strText As String = lsbIP.SelectedItem.ToString
        Try
            If strText <> "" Then
                sAddr = IPAddress.Parse(strText)
            End If
            txtIP.Text = sAddr.ToString
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnListIP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListIP.Click
        myMix.GetLocalIpAddress(lsbIP)
        ' Selecting index 0 raises SelectedIndexChanged, which copies the first address into sAddr
        ' and txtIP.
        lsbIP.SelectedIndex = 0
    End Sub
    Private Sub btnSocket_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSocket.Click
        ' The button caption is the state: either Start caption starts a server, any other caption
        ' stops the running one.
        If btnSocket.Text = "Start" & vbCrLf & "Server" & vbCrLf & "TCP" Or btnSocket.Text = "Start" & vbCrLf & "Server" & vbCrLf & "UDP" Then
            ' Empty IP or port text does nothing and leaves the controls untouched.
            If txtIP.Text = "" Or txtPortDevice.Text = "" Then
            Else
                Panel26.Enabled = False

                If rbT.Checked Then
                    WebProtocol = myGlobal.Vector.webTcp
                    Try
                        ' CInt and CLng throw on non-numeric text, and the Catch then re-enables
                        ' Panel26 and leaves the caption at Start.
                        sPortDevice = CInt(txtPortDevice.Text)

                        ' The end point uses sAddr as picked from the address list, not a re-parse
                        ' of txtIP.
                        serverDeviceEndPoint = New IPEndPoint(sAddr, sPortDevice)

                        MyServerDevice.cntLoop = CInt(txtCountLoop.Text)
                        MyServerDevice.cMaxDuration = CLng(txtMaxTime.Text)
                        MyServerDevice.cQueueTime = CLng(txtTImeQueue.Text)

                        MyServerDevice.MyName = "TCP1"
                        MyServerDevice.Start(serverDeviceEndPoint)
                        pcbSockOn.BringToFront()
                        WrWarn("SERVER TCP ATTIVATO" & vbCrLf & "La periferica potrà collegarsi via WEB verso l'indirizzo IP:PORTA" & vbCrLf & "impostati sul server di servizio")
                        WebSelect = True
                        connLocal = False

                        lblOff.Visible = False
                        lblON.Visible = True

                        btnWeb_Color.BringToFront()

                        btnSocket.Text = "Stop" & vbCrLf & "Server" & vbCrLf & "TCP"
                        btk1.Enabled = True
                        btk2.Enabled = True
                        btk3.Enabled = True
                        btk4.Enabled = True
                        btk5.Enabled = True
                    Catch ex As Exception
                        pcbSockOn.SendToBack()
                        WrWarn("PROBLEMI ALLO START DEL SERVER TCP!")
                        Panel26.Enabled = True
                        Return
                    End Try
                Else
                    WebProtocol = myGlobal.Vector.webUdp
                    Try
                        ' The UDP listener is configured only with the port; sAddr is not passed
                        ' to it.
                        listenUdpPort = CInt(txtPortDevice.Text)
                        myListenUDP.portadd = listenUdpPort
                        myListenUDP.StartUdpListener()
                        pcbSockOn.BringToFront()
                        WrWarn("SERVER UDP ATTIVATO" & vbCrLf & "La periferica potrà collegarsi via WEB verso l'indirizzo IP:PORTA" & vbCrLf & "impostati sul server di servizio")
                        WebSelect = True
                        connLocal = False
                        lblOff.Visible = False
                        lblON.Visible = True
                        btk1.Enabled = True
                        btk2.Enabled = True
                        btk3.Enabled = True
                        btk4.Enabled = True
                        btk5.Enabled = True
                    Catch ex As Exception
                        pcbSockOn.SendToBack()
                        WrWarn("PROBLEMI ALLO START DEL SERVER UDP!")
                        ' A UDP start failure also stops the TCP server object before re-enabling
                        ' the panel.
                        MyServerDevice.StopRunning()
                        Panel26.Enabled = True
                        Return
                    End Try
                    ' Placed after the Try, so only a successful UDP start reaches it; the Catch
                    ' returns first.
                    btnSocket.Text = "Stop" & vbCrLf & "Server" & vbCrLf & "UDP"
                End If

                ' On either successful start the scan buttons are hidden and the address inputs
                ' locked until closesocket unlocks them.
                btnCellScan.Visible = False
                Button2.Visible = False
                btnCheckIoT.Visible = False
                Button5.Visible = False


                lsbIP.Enabled = False
                btnListIP.Enabled = False
                txtIP.Enabled = False
                txtPortDevice.Enabled = False
            End If
        Else
            closesocket()

            btk1.Enabled = False
            btk2.Enabled = False
            btk3.Enabled = False
            btk4.Enabled = False
            btk5.Enabled = False

            Panel26.Enabled = True

            btnCellScan.Visible = True

            ' Button2 is shown again only for Tipo2G devices.
            If Not Tipo2G Then
                Button2.Visible = False
            Else
                Button2.Visible = True
            End If


            btnCheckIoT.Visible = True
            Button5.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Both TCP and UDP servers are stopped whichever one was running. The Start caption is picked
    ''' from cmbCentrale (index 1 gives UDP, any other TCP). Clearing WebSelect makes
    ''' CheckPreliminary require a local connection again, and Panel26 is re-enabled only when
    ''' TabControl1 is hidden.
    ''' </summary>
    Private Sub closesocket()
        MyServerDevice.StopRunning()
        myListenUDP.StopUdpListener()

        If cmbCentrale.SelectedIndex = 1 Then
            btnSocket.Text = "Start" & vbCrLf & "Server" & vbCrLf & "UDP"
        Else
            btnSocket.Text = "Start" & vbCrLf & "Server" & vbCrLf & "TCP"
        End If
        pcbSockOn.SendToBack()

        lsbIP.Enabled = True
        btnListIP.Enabled = True
        txtIP.Enabled = True
        txtPortDevice.Enabled = True

        WebSelect = False

        lblON.Visible = False
        lblOff.Visible = True

        chkLife.Checked = False

        WrWarn("SERVER PER SERVICE REMOTO CHIUSO")
        If Not TabControl1.Visible Then Panel26.Enabled = True
    End Sub
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClearModif.Click, AnnullaModificheToolStripMenuItem.Click
        ' Reverts edits by replacing ParUP with a clone of the values last read from the device,
        ' or of the defaults if no read has completed, then redisplays it.
        If readDone = True Then
            ParUP = CType(ParDOWN.Clone(), MyParam)
        Else
            ParUP = CType(defaultPar.Clone(), MyParam)
        End If
        DisplayObject(ParUP)
    End Sub
    Private Sub bntOnOffAree_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSpegni.Click, bntInserisci.Click
        If Not CheckPreliminary() Then Exit Sub

        ' Code 4 inserts and 5 switches off. nxtStatusIO must be set before btnSync_Click so the
        ' sync resumes into the command state.
        subCaseIo = 4
        If sender Is btnSpegni Then subCaseIo = 5
        nxtStatusIO = 60
        btnSync_Click(sender, e)
    End Sub

    Private Sub btnWriteOutput_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnWriteOutput.Click
        If Not CheckPreliminary() Then Exit Sub

        ' Clearing SetAllOutput makes the command act on the single output chosen in cmbOutput
        ' rather than a mask.
        SetAllOutput = False
        subCaseIo = 9

        If Not connected Then

            ' When not connected the sync runs first and nxtStatusIO is set afterwards to 18,
            ' unlike the other buttons, which set 60 before syncing.
            btnSync_Click(sender, e)

            nxtStatusIO = 18
            Exit Sub
        End If

        caseStatusIO = 60
        SetHandlerIO(1000)
    End Sub

    Private Sub btnSirEnabDisab_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSirOff.Click, btnSirOn.Click, btnDisableSir.Click, btnEnableSir.Click, btnDisRelay.Click, btnAttRelay.Click
        If Not CheckPreliminary() Then Exit Sub

        ' Codes: enable 13, disable 14, siren on 15, siren off 16. The relay buttons reuse 15 and
        ' 16, so they differ from the siren buttons only by which sender is passed to
        ' btnSync_Click.
        subCaseIo = 13

        If sender Is btnDisableSir Then subCaseIo = 14
        If sender Is btnSirOn Then subCaseIo = 15
        If sender Is btnSirOff Then subCaseIo = 16
        If sender Is btnAttRelay Then subCaseIo = 15
        If sender Is btnDisRelay Then subCaseIo = 16
        If sender Is btnDisableSir Or sender Is btnEnableSir Then
            lblSirExtAb.Text = ""
            lblSirIntAb.Text = ""
            lblRelAb.Text = ""
        End If
        nxtStatusIO = 60
        btnSync_Click(sender, e)
    End Sub
    Private Sub btnIncludeExclude_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExclude.Click, btnInclude.Click
        If Not CheckPreliminary() Then Exit Sub

        Try
            ' Val gives 0 for text that does not start with a number, so such text fails the lower
            ' bound check. The accepted range is 1 to 56, whole numbers only.
            If Val(txtNumberZone.Text) > 56 Or Val(txtNumberZone.Text) < 1 Or Val(txtNumberZone.Text) <> Int(Val(txtNumberZone.Text)) Then
                WrWarn("Attenzione: Numero Zona non corretto! Range: 1 .. 56")
                Exit Sub
            End If
        Catch ex As Exception
            WrWarn("Attenzione: Numero Zona non corretto!")
            Exit Sub
        End Try

        ' Exclude sends code 18, while include sends whatever code nLabelMix currently holds.
        subCaseIo = 18
        If sender Is btnInclude Then subCaseIo = nLabelMix

        If Not connected Then

            btnSync_Click(sender, e)

            nxtStatusIO = 60
            Exit Sub
        End If

        caseStatusIO = 60
        SetHandlerIO(1000)
    End Sub

    Private Sub cmbOutput_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbOutput.SelectedIndexChanged
        ' Combo index 0 selects output 1, index 1 output 2, and so on.
        NumberOutput = cmbOutput.SelectedIndex + 1
    End Sub
    Private Sub btnSetAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSetOutPari.Click, btnSetOutDispari.Click, btnApriTutte.Click
        SetAllOutput = True
        ' &HAA is binary 10101010 and &H55 is 01010101, alternating bits; 0 sets no bit. The mask
        ' is set before CheckPreliminary, so a blocked click still leaves SetAllOutput True and
        ' the new mask stored.
        MaskForAllOutput = &HAA
        If sender Is btnSetOutDispari Then MaskForAllOutput = &H55
        If sender Is btnApriTutte Then MaskForAllOutput = 0

        If Not CheckPreliminary() Then Exit Sub

        subCaseIo = 9
        nxtStatusIO = 60
        btnSync_Click(sender, e)
    End Sub

    Private Sub btnSollecito_Click(sender As Object, e As EventArgs) Handles btnSollecito.Click

        ' Nothing happens unless checkTransparent passes.
        If Not checkTransparent() Then Exit Sub

        WrWarn("...Attendere l'attivazione del programma di SMS Service...")
        Me.Refresh()
        ' A live service form is reused and raised. A disposed one is recreated beside this form,
        ' aligned to its top edge. A first-time form opens at default placement.
        If Not IsNothing(evSmsService) Then
            If Not evSmsService.IsDisposed Then
                evSmsService.Show()
                evSmsService.BringToFront()
            Else
                evSmsService = New formService
                evSmsService.WindowState = FormWindowState.Normal

                evSmsService.Left = Me.Left + Me.Width + 2
                evSmsService.Top = Me.Top
                evSmsService.Show()
            End If
        Else
            evSmsService = New formService
            evSmsService.Show()
        End If
        If Application.OpenForms.OfType(Of formService).Any Then
            ' Passes the public IP, device port and identity label to the service form whenever
            ' one is open.
            evSmsService.parForDisplay(txtPublicIp.Text, txtPortDevice.Text, lblIdent.Text, Nothing, Nothing)
        End If

    End Sub

    Private Sub btnPublicIp_Click(sender As Object, e As EventArgs) Handles btnPublicIp.Click
        ' The button stays disabled and searchPubblicIp stays True for the whole blocking lookup,
        ' and both are reset after it.
        btnPublicIp.Enabled = False
        lbl_Warning.Text = "Ricerca IP Pubblico in corso" + vbCrLf +
        "...attendere..."
        Me.Refresh()
        Dim ris As String

        Dim myM As New clsMixFunction

        searchPubblicIp = True
        ris = myM.GetExternalIp()

        txtPublicIp.Text = ris

        ' A Nothing result from GetExternalIp is reported as a failed search.
        If ris IsNot Nothing Then
            WrWarn("IP Pubblico identificato: " & ris)
        Else
            WrWarn("Ricerca IP Pubblico non riuscita!")
        End If

        btnPublicIp.Enabled = True
        searchPubblicIp = False
    End Sub

End Class
