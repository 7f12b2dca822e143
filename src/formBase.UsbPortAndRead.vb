Imports System.IO
Imports System.Management
Imports System.Threading

Partial Public Class formBase
    Inherits Form

    ' ====== GESTIONE DELLA PRESENZA CONNESSIONE USB =====
    ' Funzione che verifica la presenza di cavo USB con RALRINIA collegato

    ' FLUSSO DI UTILIZZO:
    ' _______________________________________________________
    ' 1) Durante l'apertura applicazione si sono due possibilità:
    '           A) SLAVEMODEM selezionato
    '                   monta solo il modem, comunica subito con il server.
    '                   Entro 15 secondi effettua il sync
    '           B) USOCAVOUSB selezionato (PRELIMINARE SCOLLEGARE IL MODEM)
    '                   chiede de effettuare il SYNC. Dopo il SYNC funge da HOST del protocollo IAP
    '                   attende 10 secondi per il sync, trascorsi i 10 apre COMPRESO modem.
    '                   Entro 15 secondi effettua il sync
    '               2.A - il SYNC prevede almeno 3 tentativi
    '               2.B - ottenuto il SYNC avendo USBCAVOUSB viene eseguita la connessione con il server
    '               2.C - ottenuto il SYNC le connessioni con il Modem necessitano della presenza di DNA
    '
    ' 2)  POST RESET DEVICE: Arriva un messaggio relativo alla nuova applicazione che comunica l'aggiornamento:
    '         presenza device USB, apertura della COM-USB per lo scambio di dati ma senza SYNC della periferica.
    '         Viene emessa la marcia terminale e viene disattivato il modem.
    '         Il tutto avviene al secondo cliclo del TimerSPIO trascorsi i 10 secondi dalla partenza se
    '         l'utente non ha utilizzato il COMUSB.

    ' 3) ARRIVO DI NUOVA SCHEDA RALRINIA CON CAVO USB COLLEGATO:
    ' a) Nel caso della prima connessione con AENETi dopo l'avvio applicazione:
    '            -appare richiesta di SYNC, dopo SYNC sappiamo se è nuovo o vecchio.
    '            -Se nuovo vede il modem hangupato e si mette in marcia terminale.
    '            -Se vecchio ma con cavo IAP vede il modem hangupato e si mette in marcia terminale
    '            -Se vecchio ma collegato con modemGSM ->appare messaggio pag.web HTML "EMBEDDED".
    ' Arrivo di nuova scheda RALRINIA (e ancora non collegata):  GIA' CONTEMPLATO
    ' b) Nel caso di RESET in INSTALLAZIONE e vecchio cavo collegato appare messaggio SYNC.
    ' c) Nel caso di cavo collegato non lanciamo SYNC ma viene emesso marcia terminale.
    ' d) Nel caso di server web inattivo non viene abilitata la connessione Modem

    ' 4) VECCHIO FUNZIONAMENTO CON GSM attivo "SERVER MODEM"
    ' a) Appena acceso invia dati pacchetto
    ' b) Alla prima connessione dopo avvio applicazione è richiesto il SYNC
    ' c) Entrata in funzionamento proseguirà con lo stesso codice O può essere bloccata?

    'ATTENZIONE L'EVENTO RESET DEVICE SI INDIVIDUAPER CAUSA DELL'INVIO DI UN PACCHETTO SENZA RICHIESTA
    ' viene gestito nella pagina principale




    '------------FUNZIONI PER IDENTIFICAZIONE CHIAVE HARDWARE USB-----------

    ' Mutex: serve ad impedire ulteriori letture dal monitoraggio sottostante

    'inizio gestione porta com virtuale USB e chiamata a classe per connessione IAP
    ''' <summary>
    ''' Looks up the board by HWID through WMI, opens its virtual COM port if it is not open yet,
    ''' and returns whether the board's COM port was found.
    ''' </summary>
    Private Function DeviceConnected() As Boolean
        ' Se già in corso una ricerca esce per permettere la chiusura del thread
        If SearchOn Then
            ' A concurrent call returns False without running the removal branch, so a poll that
            ' overlaps another one does not close the port.
            DeviceConnected = False
            Exit Function
        End If

        SearchOn = True
        Dim my_com_port As Integer
        Dim my_offset As Integer
        Dim EndPort As Integer
        Dim connVirtual As Boolean
        Dim HWOK As Boolean
        Dim chiave As String
        Try
            connVirtual = False
            HWOK = False
            chiave = ""
            ' Ricerca per HardwareID
            Using searcher As New ManagementObjectSearcher(
                "root\CIMV2", "SELECT * FROM Win32_PnPEntity")
                ' Only the first matching device is used, and chiave keeps that device's Name.
                For Each queryObj As ManagementObject In searcher.Get()
                    If (queryObj("HardwareID") IsNot Nothing) Then
                        chiave = CType(queryObj("Name"), String)
                        ' HardwareID is a string array. HWID must equal one whole entry of it, and
                        ' the comparison is case-sensitive.
                        If (CType(queryObj("HardwareID"), String()).Contains(HWID)) Then
                            HWOK = True
                            Exit For
                        End If
                    End If
                Next queryObj
            End Using

            If (HWOK) Then
                ' A matching device whose name has no "(COM" leaves connVirtual False, so it is
                ' handled as an absent device.
                If InStr(chiave, ("(COM")) > 0 Then
                    connVirtual = True
                    ' With a name like "USB Serial Device (COM7)", "(COM" starts at 19, so
                    ' my_offset is 23, the ")" is at 24, and Mid takes 1 character: "7". A
                    ' non-numeric text here goes to the last catch and clears the state.
                    my_offset = InStr(chiave, ("(COM")) + 4
                    EndPort = InStr(my_offset, chiave, (")"))
                    my_com_port = CInt(Mid(chiave, my_offset, EndPort - my_offset))

                    ' Se Modem già aperto lo chiude
                    If Not (SerialPortLocal.IsOpen) Then

                        ' This runs only when the port is closed. On later polls with the port
                        ' already open, nothing is reopened and no warning is repeated.
                        myUsb.SelectedPort = SerialPortLocal
                        myUsb.SelectedPort.PortName = "COM" & my_com_port.ToString
                        myUsb.OpenUsb(SerialPortLocal)
                        myUsb.LockReceive = False
                        ' A non-empty myPort is what lets the removal branch below run. With
                        ' myPort empty, a missing device changes nothing.
                        myPort = "COM" & my_com_port.ToString
                        ' Siccome c'è la USBè possibile aprire la connessione col PC
                        fdPictUsbOn(True)
                        UsbAvailable = True
                        ' With WebSelect, no warnings are shown and the transparent flags are
                        ' kept.
                        If Not WebSelect Then
                            ' After a reset, connLocal is not set, leaving the user the 10-second
                            ' choice.
                            If sganciamento Then
                                ' Nel caso di RESET, essendo la connessione LOCALE(USB) l'utente ha la scelta di quella priorità
                                WrWarn("Connessione USB presente dopo un RESET." & vbCrLf & "Cliccare entro 10 secondi sull'icona USB per stabilire la comunicazione" & vbCrLf & "In caso contrario la periferica si connetterà con il server remoto")
                            Else
                                WrWarn("Connessione USB presente." & vbCrLf & "Cliccare sull'icona di <Sync> per stabilire la comunicazione")
                                ' In questo modo quando viene collegata la connLocal = TRUE appare il messaggio di Sync
                                connLocal = True
                            End If
                            ' Transparent GSM/IoT choices are dropped on every fresh USB open, so
                            ' the write path starts in normal mode on the new link.
                            GSMTRANSPARENTON = False
                            makeGsmTRANSPARENT = False
                            makeIoTTransparent = False
                            IoTTRANSPARENTON = False
                            WaitATCOMMAND = False
                        End If
                    End If
                End If
            End If

            If Not connVirtual Then
                If myPort <> "" Then
                    ' Ha notificato la presenza di USB ma prima la avevamo giaperta perchè sono ad una nuova partenza di AE o il cavo USB è stato scollegato
                    WrWarn("Chiusura COM per mancanza USB")
                    connLocal = False
                    UsbAvailable = False
                    fdPictUsbOn(False)
                    If Not WebSelect Then
                        WrWarn("Assenza connessione USB con la scheda")
                        connected = False
                    End If
                    myPort = ""
                    firstCheckUsb = True
                    ' Assicuro la chiusura della connessione
                    SerialPortLocal.Close()
                    ' The port is closed before the name is changed, because SerialPort refuses a
                    ' PortName change while open. "?" stays until the next open sets the real
                    ' name.
                    SerialPortLocal.PortName = "?"

                    ' Pulisci resets flags and the icon again. Its own Close has no effect on the closed port.
                    Pulisci()


                End If
            Else
                ' Ha trovato una com USb oper cui se nella condizione precedente aveva mostrato messaggio di errore
                ' non deve riperdetere al certo poichè non ci appartiene
                firstCheckUsb = False

            End If

        Catch ex As ManagementException
            ' Each exception type gives its own numbered message so the cause can be told apart.
            ' All of them end in Pulisci.
            WrWarn("1-Errore nella Query WMI")
            Pulisci()
        Catch ex As IO.IOException
            WrWarn("2-Errore su Com USB")
            Pulisci()
        Catch ex As ObjectDisposedException
            WrWarn("3-Errore su Com USB")
            Pulisci()
        Catch ex As InvalidOperationException
            WrWarn("4- Errore su Com USB")
            Pulisci()
        Catch ex As UnauthorizedAccessException
            WrWarn("5-Errore su Com USB")
            Pulisci()
        Catch ex As Exception
            WrWarn("6-Errore su Com USB")
            Pulisci()
        End Try

        ' This is always reached, because the final catch takes every exception. SearchOn cannot
        ' stay True after a failure.
        SearchOn = False
        Return connVirtual

    End Function

    ''' <summary>
    ''' Resets the link state to "no USB" and closes the port. connected is kept when WebSelect
    ''' is set.
    ''' </summary>
    Private Sub Pulisci()
        ' Libera le risorse utilizzate
        SearchOn = False

        connLocal = False
        UsbAvailable = False
        fdPictUsbOn(False)
        If Not WebSelect Then
            connected = False
        End If

        myPort = ""
        firstCheckUsb = True
        Try
            SerialPortLocal.Close()
        Catch ex As Exception
            WrWarn("Errore su Com USB")
        End Try

    End Sub

    ''' <summary>
    ''' Does nothing when WebSelect is set. sgancia only picks the message.
    ''' InvalidOperationException and other uncaught types reach the caller.
    ''' </summary>
    Private Sub ChiudiCOM(sgancia As Boolean)

        ' SE SCOLLEGATO IL CAVO USB MENTRE ERO IN RAM DEVE CHIUDERE LA COM E LIBERARE LE RISORSE
        ' In caso di scollegamento forzato USB simile a reset Ralrinia
        Try


            If Not WebSelect Then
                SerialPortLocal.Close()
                SerialPortLocal.PortName = "?"
                myPort = ""
                firstCheckUsb = True
                If sgancia Then
                    WrWarn("Chiusura COM-USB per riavvio e sganciamento")
                Else
                    WrWarn("Chiusura COM-USB prima di sconnessione cavo o reset RALRINIA")
                End If

                connLocal = False
                connected = False
                UsbAvailable = False
                ' Toglie il cavo USB x l'utilizzatore
                fdPictUsbOn(False)

                ' DoEvents lets the icon change paint before the 300 ms sleep blocks the UI
                ' thread.
                Application.DoEvents()
                Thread.Sleep(300)
            End If


        Catch ex As ManagementException
            WrWarn("C1-Errore su COM USB - ")
            ' Porta spenta
            SearchOn = False
            fdPictUsbOn(False)
            connLocal = False
            UsbAvailable = False
        Catch ex As IO.IOException
            WrWarn("C2-Errore su Com USB")
            connLocal = False
            connected = False
            UsbAvailable = False
            fdPictUsbOn(False)
        Catch ex As ObjectDisposedException
            WrWarn("C3-Errore su Com USB")
            connLocal = False
            connected = False
            UsbAvailable = False
            fdPictUsbOn(False)
        End Try

    End Sub
    ''' <summary>
    ''' Errors are shown as a warning, not rethrown.
    ''' </summary>
    Private Sub StopReceiveEvents()
        'Provoca il rientro in btnSync_click
        Try
            If (Watcher_DeviceChangeEvent IsNot Nothing) Then
                ' Blocca il thread dell'evento
                Watcher_DeviceChangeEvent.Stop()
                Watcher_DeviceChangeEvent.Dispose()
            End If
        Catch ex As Exception
            WrWarn("Attenzione: " & ex.Message)
        End Try
    End Sub

    Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click

        ' A pending type change blocks reading until it is done.
        If ChangeRequest Then
            WrWarn("PRIMA DI LEGGERE I PARAMETRI CAMBIARE IL TIPO!")
            Exit Sub
        End If

        AnnullaPinObject()
        If checkTransparent() Then
            lbl_Warning.BackColor = memocolor
            pnlSERVER.Visible = False
            If CheckPreliminary() Then
                If Not connected Then
                    ' Without a link, sync runs first and state 21 is queued to follow it.
                    btnSync_Click(sender, e)
                    nxtStatusIO = 21
                    Exit Sub
                End If
                caseStatusIO = 21
                nxtStatusIO = 3
                READONEBLOCK = False
                ' connected is cleared, so the next command goes through btnSync_Click unless the
                ' IO handler sets it back.
                connected = False
                readDone = False
                txtlbk1.Text = ""
                txtlbk2.Text = ""
                txtlbk3.Text = ""
                txtlbk4.Text = ""
                txtlbk5.Text = ""
                ' Red marks a read in progress. The saved colour is put back at the start of the
                ' next read.
                lbl_Warning.BackColor = Color.Red
                SetHandlerIO(5000)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Pause and Silent share this handler and run the same sequence, 21 then 0.
    ''' </summary>
    Private Sub btnSIlent_Click(sender As Object, e As EventArgs) Handles btnPause.Click, btnSIlent.Click

        If CheckPreliminary() AndAlso checkTransparent() Then
            If Not connected Then
                btnSync_Click(sender, e)
                nxtStatusIO = 21
                Exit Sub
            End If
            caseStatusIO = 21
            nxtStatusIO = clsEnum.stateIDLE
            SetHandlerIO(1000)
        End If

    End Sub
    Private Sub btnRdTarget_Click(sender As Object, e As EventArgs) Handles btnRdTarget.Click
        ' legge serigafia selezionata errori 21 E 23

        If Not CheckPreliminary() Then
            DisableUpload()
            Exit Sub
        End If

        ' Target "?" skips the field checks. Targets longer than 4 characters are refused, and
        ' "@xx@" is exactly 4.
        If (txtTarget.Text <> "?" AndAlso (txtTarget.Text = "" Or txtTarget.Text.Length > 4 Or txtix.Text = "" Or txtnitem.Text = "")) Then
            WrWarn("PARAMETRI ERRATI O MANCANTI!")
            Exit Sub
        End If
        If Not connected Then
            btnSync_Click(sender, e)
            nxtStatusIO = 25
            Exit Sub
        End If

        caseStatusIO = 25
        Dim DimArray As Integer
        Integer.TryParse(txtnitem.Text, DimArray)
        DebugTARGET = txtTarget.Text
        SetHandlerIO(1000)

    End Sub
    Private Sub btnWrTarget_Click(sender As Object, e As EventArgs) Handles btnWrTarget.Click, btnWT.Click

        ' scrive serigafia selezionata erore 22-24

        If Not CheckPreliminary() Then
            DisableUpload()
            Exit Sub
        End If

        If (txtTarget.Text = "" Or txtTarget.Text.Length > 4 Or txtix.Text = "" Or txtnitem.Text = "") Then
            WrWarn("PARAMETRI ERRATI O MANCANTI!")
            Exit Sub
        End If

        DebugTARGET = txtTarget.Text
        ' The "@xx@" target selects transparent mode: txtV1 "1" means GSM and any other value
        ' means IoT. The flag stays set, so later writes with other targets also take the
        ' transparent path until a new USB open clears it.
        If DebugTARGET = "@xx@" Then
            ' selezione iot o gsm
            If txtV1.Text = "1" Then
                ' scelta trasparenza GSM
                makeGsmTRANSPARENT = True
                makeIoTTransparent = False
                ' Only GSM mode switches the buttons. IoT leaves them as they are.
                btnWT.Enabled = False
                btnNewSCan.Enabled = True
            Else
                ' scelta trasparenza IoT
                makeIoTTransparent = True
                makeGsmTRANSPARENT = False
            End If
        End If

        If makeGsmTRANSPARENT Or makeIoTTransparent Then
            If Not connected Then
                btnSync_Click(sender, e)
                ' After sync, 102 follows for GSM and 104 for IoT.
                nxtStatusIO = 102
                If makeIoTTransparent Then nxtStatusIO = 104
                Exit Sub
            End If
            ' caseStatusIO is 102 for both modes. For GSM, nxtStatusIO keeps whatever value it
            ' already held.
            caseStatusIO = 102
            If makeIoTTransparent Then nxtStatusIO = 104
        Else
            If Not connected Then
                btnSync_Click(sender, e)
                nxtStatusIO = 26
                Exit Sub
            End If
            caseStatusIO = 26
        End If
        SetHandlerIO(2000)

    End Sub

End Class
