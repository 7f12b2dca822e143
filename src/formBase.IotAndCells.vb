' Event handlers for a form that drives offline field tests over a local USB serial link: an IoT
' narrow-band transmit test, a GSM cell scan with raw AT commands, a PIN confirmation step, and
' assorted panel and window toggles. Most actions follow one pattern: check preconditions
' (parameters read, `connected`, the `GSMTRANSPARENTON` or `IoTTRANSPARENTON` flags), set
' `CaseStatusIO` and `nxtStatusIO`, arm `SetHandlerIO`, then write to the port through
' `myUsb.WriteLine`. Replies are handled elsewhere; `AddItemCell` turns a scan reply into grid
' rows and can be called from a worker thread. The shared flags `startup` and `lockCheckBox` let
' code change controls without their change handlers reacting.
Imports System.IO.Ports
Imports System.Threading
Imports System.Text
Imports System.Security.Cryptography
Imports Timer = System.Timers.Timer

Partial Public Class formBase
    Inherits Form

    ''' <summary>
    ''' Opens the IoT test panel and starts the state sequence for IoT transparent mode. The checks
    ''' run in order: USB only, parameters read with a known modem unless `ViewIoT` is set, and no
    ''' GSM scan active.
    ''' </summary>
    Private Sub btnCheckIoT_Click(sender As Object, e As EventArgs) Handles btnCheckIoT.Click
        If (WebSelect = True) Then
            WrWarn("Funzione disponibile solo con connessione locale via USB")
            Exit Sub
        End If
        ' Because of `And`, `ViewIoT = True` skips the firmware check completely, even when no
        ' parameters have been read.
        If ((readDone = False Or (txtTipoModem.Text = "Generico")) And ViewIoT = False) Then
            MsgBox("Per poter eseguire la procedura di test IoT occorre prima effettuare la lettura dei parametri per identificare la versione firmware installata a bordo della periferica", 0 + 0, "Attenzione")
            Exit Sub
        End If
        If (GSMTRANSPARENTON = True) Then
            MsgBox("E' già in corso la scansione delle celle gsm: per eseguire il test IoT occorre chiudere la procedura di scansione e riavviare la periferica", 0 + 0, "Attenzione")
            Exit Sub
        End If
        pnlEvent.Visible = False
        pnlUpLoad.Visible = False
        pnlTestIoT.Visible = True
        pnlCell.Visible = False
        ' If an IoT session is already open, only the panel is shown. The state machine and debug
        ' fields keep their values, so the running session is not restarted.
        If (IoTTRANSPARENTON = True) Then
            Exit Sub
        End If
        dgrEv.Visible = False
        DataGridView1.Visible = False
        pnlScan.Visible = False
        Label11.Text = ""
        TextIoT = ""
        makeIoTTransparent = False
        txtTarget.Text = "@xx@"
        txtix.Text = "0"
        txtnitem.Text = "1"
        txtV1.Text = "2"
        txtlng.Text = "1"
        DebugTARGET = txtTarget.Text
        If (DebugTARGET = "@xx@") Then
            If (txtV1.Text = "1") Then
                makeGsmTRANSPARENT = True
                makeIoTTransparent = False
                btnWT.Enabled = False
                btnNewSCan.Enabled = True
            Else
                makeIoTTransparent = True
                makeGsmTRANSPARENT = False
            End If
        End If
        If ((makeGsmTRANSPARENT = True) Or (makeIoTTransparent = True)) Then
            ' When not connected, `btnSync_Click` starts the link and the requested step is stored
            ' in `nxtStatusIO`. The method returns before `SetHandlerIO` and the field setup
            ' below.
            If (connected = False) Then
                btnSync_Click(sender, e)
                nxtStatusIO = 102 : If (makeIoTTransparent = True) Then nxtStatusIO = 104
                Exit Sub
            Else
                caseStatusIO = 102 : If (makeIoTTransparent = True) Then nxtStatusIO = 104
            End If
        Else
            If (connected = False) Then
                btnSync_Click(sender, e)
                nxtStatusIO = 26
                Exit Sub
            End If
            caseStatusIO = 26
        End If
        SetHandlerIO(2000)
        ' Copies the account into the CID box and clears the ident and pack boxes, so the request
        ' handlers start from empty fields.
        txtcid.Text = txtAccountIOT.Text
        txtntx.Text = txtMaxDay.Text
        txtidnb.Text = ""
        txtIDPACK.Text = ""
        pnlTestIoT.BringToFront()
    End Sub

    ''' <summary>
    ''' Information only: shows the operator procedure for the offline GSM cell scan. 0 + 64 is the
    ''' `MsgBox` information style.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        MsgBox("PROCEDURA FUORI LINEA DI SCANSIONE CELLE GSM" & vbCrLf + vbCrLf +
               "FUNZIONE DISPONIBILE SOLO CON MODEM 2G SIM800F." & vbCrLf +
               "Sulle schede MICRONET con SIM800F la funzione è attiva da versioni firmware uguali o maggiori di ""2U05"". Su apparati RALRINIA-IoT con SIM800F la funzione è attiva su tutte le versioni." & vbCrLf + vbCrLf +
               "SEQUENZA:" & vbCrLf +
               "1- LA PERIFERICA DEVE ESSERE SENZA SIM " & vbCrLf +
               "2- PREMERE RESET" & vbCrLf +
               "3- ESEGUIRE UNA LETTURA GENERALE DEI PARAMETRI" & vbCrLf +
               "4- ATTENDERE 30..40 SECONDI" & vbCrLf +
               "5- CLICK SULL'ICONA DI AVVIO ""GSM TEST""" & vbCrLf +
               "6- SI APRE IL PANNELLO DI TEST" & vbCrLf +
               "7- CLICK SU ""START""" & vbCrLf +
               "8- CLICK SU ""SCAN Rete"" ED ATTENDERE" & vbCrLf + vbCrLf +
               "La scansione serve a verificare qual'è il miglior gestore GPRS nel sito in cui si esegue l'installazione." & vbCrLf +
               "Il risultato  sarà mostrato nella tabella di riepilogo. Per ripetere la scansione cliccare nuovamente su ""Esegui Scansione""." & vbCrLf +
               "PER TERMINARE LA PROCEDURA CLICCARE SU ""Chiudi COM e scollega"" E RICORDARSI DI ESEGUIRE IL RESET GENERALE DELLA PERIFERICA PER RIPORTARLA IN LINEA.", 0 + 64, "INFO")
    End Sub

    ''' <summary>
    ''' Information only: shows the operator procedure for the IoT ultra-narrow-band connection
    ''' test.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        MsgBox("PROCEDURA FUORI LINEA PER IL TEST DELLA CONNESSIONE IoT ULTRA NARROW BAND" & vbCrLf + vbCrLf +
               "La funzione è disponibile su RALRINIA (e NON SU MICRONET) con versione firmware uguale o maggiore di ""4U01"" ed è operativa solo è previsto il modulo radio IoT-UNB." & vbCrLf +
               "Il test serve a verificare se il sito in cui si installa la periferica è coperto dall'infrastruttura Sigfox-Nettrotter." & vbCrLf + vbCrLf +
               "SEQUENZA" & vbCrLf +
               "1- Dopo il reset eseguire la prima lettura dei parametri ed attendere circa 10 secondi." & vbCrLf +
               "2- Cliccare sull'icona ""CHECK IoT"": si aprirà la finestra di lavoro e verranno mostrati il codice CID della periferica e l'IDENT del modulo radio UNB." & vbCrLf +
               "3- Attivare su Smart Phone l'APP di MONITOR AE-IoT per supervisionare la periferica che ha codice CID e IDENT uguali a quelli mostrati." & vbCrLf +
               "4- Cliccare su ""Trasmetti Messaggio"". Durante la trasmissione osservare l'accensione del LED presente sul modulo radio." & vbCrLf +
               "5- Dopo pochi secondi verificare su Smart Phone l'avvenuta ricezione del messaggio di test e la bontà del segnale con cui la periferica è stata ricevuta dalle torri Sigfox. " & vbCrLf + vbCrLf +
               "Per ripetere il test, cliccare nuovamente sull'icona ""Check IoT"", rispettando i limiti sul numero massimo di trasmissioni giornaliere ammesse sul vettore." & vbCrLf +
               "PER TERMINARE IL TEST DI CONNESSIONE CLICCARE SU ""Chiudi COM e scollega"" E RICORDARSI DI ESEGUIRE IL RESET GENERALE DELLA DELLA PERIFERICA PER RIPORTARLA IN LINEA.", 0 + 64, "INFO")
    End Sub

    ''' <summary>
    ''' Hides the IoT panel and resets `sequenza` and the AT status label. The device stays in test
    ''' mode until the port is closed and the device is reset, as the warning tells the operator.
    ''' </summary>
    Private Sub btnCloseIoT_Click(sender As Object, e As EventArgs) Handles btnCloseIoT.Click
        pnlTestIoT.Visible = False
        sequenza = 0
        lblAT.Text = ""
        WrWarn("FINE TEST IoT NARROW BAND" + vbCrLf +
               "CHIUDERE LA COM E RESETTARE LA PERIFERICA PER RIPRISTINARE IL NORMALE FUNZIONAMENTO")
    End Sub

    ''' <summary>
    ''' Builds and sends one IoT test frame whose payload holds the device code from `txtCodice`,
    ''' split into two bytes with the low byte first.
    ''' </summary>
    Private Sub btnTxNB_Click(sender As Object, e As EventArgs) Handles btnTxNB.Click
        Dim cid As UInt16
        Dim ident As UInt16
        Dim dummy As String
        Dim myt As Decimal

        If (readDone = False Or (txtTipoModem.Text = "Generico")) Then
            MsgBox("Per poter eseguire la procedura di test IoT occorre prima" + vbCrLf + "effettuare la lettura dei parametri per identificare la" + vbCrLf +
                   "versione firmware installata sulla periferica", 0 + 0, "Attenzione")
            Exit Sub
        End If
        ' Sending needs an open IoT transparent session, which the sequence started in
        ' `btnCheckIoT_Click` provides.
        If (IoTTRANSPARENTON = False) Then
            WrWarn("Funzione di test IoT terminata o non disponibile")
            Exit Sub
        End If
        WrWarn("")
        lblAT.Text = ""
        If (CheckPreliminary() = False) Then
            Exit Sub
        End If
        If (connected) Then
            ' `CaseStatusIO` is set to 113 before the write, so the reply is handled in that
            ' state.
            CaseStatusIO = 113
            lblAT.Text = "Trasmissione messaggio test" + vbCrLf +
                        "...attendere..."
            dummy = "0"
            ' If the text does not parse, `myt` becomes 0, which fails the range test below and
            ' shows the invalid-code message.
            If (Not Decimal.TryParse(txtCodice.Text, myt)) Then myt = 0
            ' Only codes from 1 to 65535 fit the two bytes. For example, 300 gives ident 1 and cid
            ' 44, so the payload is "2C" then "01", which is "2C01". 4660 gives "34" then "12".
            If (myt > 0) And (myt < 65536) Then
                ident = (System.Convert.ToInt64(myt) \ 256)
                cid = System.Convert.ToUInt16(myt Mod 256)
                dummy = Hex(cid)
                ' `Hex` does not pad, so each byte below 16 gets a leading "0" to keep exactly two
                ' hex digits per byte.
                If (cid < 16) Then
                    dummy = "0" + Hex(cid)
                End If
                If (ident < 16) Then
                    dummy = dummy + "0" + Hex(ident)
                Else
                    dummy = dummy + Hex(ident)
                End If
                dummy = "AT$SF=00" + dummy + "00025A000000000000" + vbCr
                myUsb.WriteLine(SerialPortLocal, dummy)
            Else
                lblAT.Text = "Codice periferica non valido!"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets widths for the seven scan columns that `AddItemCell` fills: index, operator, level,
    ''' icon, MCC, MNC and cell id. The widths add up to 560, so the 568-pixel grid leaves a little
    ''' margin.
    ''' </summary>
    Private Sub InitdgCelle()
        DataGridView1.Columns(0).Width = 30
        DataGridView1.Columns(1).Width = 180
        DataGridView1.Columns(2).Width = 60
        DataGridView1.Columns(3).Width = 90
        DataGridView1.Columns(4).Width = 50
        DataGridView1.Columns(5).Width = 50
        DataGridView1.Columns(6).Width = 100
        DataGridView1.Width = 568
        DataGridView1.Height = pnlScan.Height
    End Sub

    ''' <summary>
    ''' Parses a cell-scan reply into `DataGridView1`, one row per "Operator" entry. Each entry is
    ''' read as Operator, MCC, MNC, Rxlev and Cellid fields ending in commas, and the entry ends
    ''' with CRLF.
    ''' </summary>
    Private Sub AddItemCell(ByRef Message As String)
        Dim myvoid As AddCellItem

        ' The reply may arrive on a serial or timer thread, so the call is passed to the UI thread
        ' through the `AddCellItem` delegate and this thread returns.
        If (DataGridView1.InvokeRequired) Then
            myvoid = New AddCellItem(AddressOf AddItemCell)
            DataGridView1.Invoke(myvoid, New Object() {Message})
            Exit Sub
        End If

        Dim cnt As Integer = 0
        Dim gest As String = "Vodafone"
        Dim mcc As String = "200"
        Dim mnc As String = "10"
        Dim rxl As String = ""
        Dim irxl As Integer = 0
        Dim cid As String = "2222"
        Dim llwork As Integer = 1
        Dim llrit As Integer = 0
        Dim ncelle As Integer = 0
        Dim trovato As Boolean = False

        ' An error reply ends the scan without touching the grid. `InStr` with compare mode 1 is
        ' case-insensitive.
        llwork = InStr(llwork, Message, "+CME ERROR", 1)
        If (llwork > 0) Then
            WrWarn("Scansione non eseguita - riprovare...")
            Exit Sub
        End If
        llwork = 1
        ' Counts the entries by searching for "Operator" without the colon, and moves on 10
        ' characters after each hit. This count decides how many times the loop below runs.
        While (True)
            llwork = InStr(llwork, Message, "Operator", 1)
            If (llwork > 0) Then
                ncelle = ncelle + 1
                llwork = llwork + 10
            Else
                Exit While
            End If
        End While
        If (ncelle = 0) Then
            WrWarn("Ricerca senza risultato - riprovare...")
            Exit Sub
        End If

        llwork = 1
        llwork = InStr(llwork, Message, "Operator:", 1)
        llrit = 1
        InitdgCelle()
        ' The rows are cleared first, so `cnt` matches the index of the row just added.
        DataGridView1.Rows.Clear()
        Try
            Do
                llwork = InStr(llwork, Message, "Operator:", 1)
                llrit = InStr(llwork, Message, ",", 1)
                If (llrit = 0) Then
                    Exit Do
                End If
                ' `InStr` positions start at 1, but `Substring` indexes start at 0. The offsets
                ' below account for that difference.
                If (llrit = llwork) Then
                    Exit Do
                End If
                ' Skips "Operator:" and one more character, and drops the character before the
                ' comma. For example, for `Operator:"ABC",` the result is ABC, without the quotes.
                gest = Message.Substring(llwork + 9, llrit - llwork - 3 - 8)
                llrit = llrit + 1
                llwork = llrit

                llwork = InStr(llwork, Message, "MCC:", 1)
                llrit = InStr(llwork, Message, ",", 1)
                ' Starts just after "MCC:" and runs up to the comma, so for `MCC:222,` the result
                ' is 222. The MNC, Rxlev and Cellid fields below use the same offsets, adjusted
                ' for their label lengths.
                mcc = Message.Substring(llwork + 3, llrit - llwork - 4)
                llwork = llrit + 1

                llwork = InStr(llwork, Message, "MNC:", 1)
                llrit = InStr(llwork, Message, ",", 1)
                mnc = Message.Substring(llwork + 3, llrit - llwork - 4)
                llrit = llrit + 1
                llwork = llrit

                llwork = InStr(llwork, Message, "Rxlev:", 1)
                llrit = InStr(llwork, Message, ",", 1)
                rxl = Message.Substring(llwork + 5, llrit - llwork - 6)
                ' Text that is not a number throws here. The `Catch` below ends the parse and
                ' keeps the rows already added.
                irxl = System.Convert.ToUInt32(rxl, 10)
                ' Halves the level and rounds up. For example, 45 becomes 22 with remainder 1, so
                ' 23. Likewise 8 becomes 4.
                Dim reminder As Integer = (irxl Mod 2)
                irxl = irxl \ 2
                If (reminder > 0) Then
                    irxl = irxl + 1
                End If
                rxl = irxl.ToString
                llrit = llrit + 1
                llwork = llrit

                llwork = InStr(llwork, Message, "Cellid:", 1)
                llrit = InStr(llwork, Message, ",", 1)
                cid = Message.Substring(llwork + 6, llrit - llwork - 7)
                llwork = InStr(llwork, Message, vbCrLf, 1)
                llwork = llwork + 2

                Dim das As String() = New String() {(cnt + 1).ToString, gest, rxl}
                DataGridView1.Rows.Add(das)
                ' Picks a signal icon by band: 4 or less, or above 31, gives image 0; 5–8 gives 1;
                ' 9–14 gives 2; 15–20 gives 3; 21–26 gives 4. Above 26 and below `nlblOut` gives
                ' 5. A level of 23 therefore gets image 4.
                If (irxl <= 4) Or (irxl > 31) Then DataGridView1.Rows(cnt).Cells(3).Value = ImageList1.Images(0)
                If (irxl > 4) And (irxl < 9) Then DataGridView1.Rows(cnt).Cells(3).Value = ImageList1.Images(1)
                If (irxl > 8) And (irxl < 15) Then DataGridView1.Rows(cnt).Cells(3).Value = ImageList1.Images(2)
                If (irxl > 14) And (irxl < 21) Then DataGridView1.Rows(cnt).Cells(3).Value = ImageList1.Images(3)
                If (irxl > 20) And (irxl < 27) Then DataGridView1.Rows(cnt).Cells(3).Value = ImageList1.Images(4)
                If (irxl > 26) And (irxl < nlblOut) Then DataGridView1.Rows(cnt).Cells(3).Value = ImageList1.Images(5)
                DataGridView1.Rows(cnt).Cells(4).Value = mcc
                DataGridView1.Rows(cnt).Cells(5).Value = mnc
                DataGridView1.Rows(cnt).Cells(6).Value = cid

                cnt = cnt + 1
                ncelle = ncelle - 1
                ' The loop stops after the counted number of entries, or earlier through the `Exit
                ' Do` checks when no comma follows.
                If (ncelle = 0) Then trovato = True
            Loop Until trovato
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Asks the IoT module for its ID code. `TextIoT` and the target box are cleared first, so the
    ''' reply handled in state 108 fills them from scratch.
    ''' </summary>
    Private Sub btnSendIDCODE_Click(sender As Object, e As EventArgs) Handles btnSendIDCODE.Click
        WrWarn("")
        If (CheckPreliminary() = False) Then
            Exit Sub
        End If
        If (connected) Then
            TextIoT = "" : txtidnb.Text = ""
            CaseStatusIO = 108 : SetHandlerIO(1000)
            WrWarn("") : lblAT.Text = "RICHIESTA ID CODE IoT" + vbCrLf +
                                      "...attendere..."
        End If
    End Sub

    ''' <summary>
    ''' Same as the ID code request, but for the ID pack, using state 109 and `txtIDPACK`.
    ''' </summary>
    Private Sub btnSendIDPACK_Click(sender As Object, e As EventArgs) Handles btnSendIDPACK.Click
        WrWarn("")
        If (CheckPreliminary() = False) Then
            Exit Sub
        End If
        If (connected) Then
            TextIoT = "" : txtIDPACK.Text = ""
            CaseStatusIO = 109 : SetHandlerIO(1000)
            WrWarn("") : lblAT.Text = "RICHIESTA ID PACK IoT" + vbCrLf +
                                      "...attendere..."
        End If
    End Sub

    ''' <summary>
    ''' Sends the standard AT command chosen by the radio buttons during a GSM transparent session,
    ''' and sets a reply timeout that depends on how slow the command is.
    ''' </summary>
    Private Sub btnCSQ_Click(sender As Object, e As EventArgs) Handles btnCSQ.Click
        Dim cmd As String
        Dim seg_cmd As Boolean
        Dim lungtext As Integer

        If (CheckPreliminary() = False) Then
            Exit Sub
        End If
        WrWarn("")
        If (connected = False) Then
            Exit Sub
        End If
        If (GSMTRANSPARENTON = False) Then
            WrWarn("Funzione di scansione terminata o non disponibile")
            Exit Sub
        End If
        cmd = ""
        seg_cmd = False
        lungtext = 0
        If rbRssi.Checked Then
            cmd = "AT+CSQ" + vbCrLf
        ElseIf rbReg.Checked Then
            cmd = "AT+CREG?" + vbCrLf
        ElseIf rbGprs.Checked Then
            cmd = "AT+CGREG?" + vbCrLf
        ElseIf rbCops.Checked Then
            cmd = "AT+COPS?" + vbCrLf
        ElseIf rbLCops.Checked Then
            ' `AT+COPS=?` makes the modem search all networks, which can take a long time. That is
            ' why it gets the longest timeout and the "...attendere..." notice.
            cmd = "AT+COPS=?" + vbCrLf
            seg_cmd = True
            lungtext = 1
        ElseIf rbTim.Checked Then
            ' `AT+COPS=4,2,"code"` asks for a numeric operator code, with automatic fallback if
            ' the manual choice fails. Like the other network actions, it uses the middle timeout.
            cmd = "AT+COPS=4,2," + Chr(34) + "22201" + Chr(34) + vbCrLf
            lungtext = 2
        ElseIf rbWind.Checked Then
            cmd = "AT+COPS=4,2," + Chr(34) + "22288" + Chr(34) + vbCrLf
            lungtext = 2
        ElseIf rbVodafone.Checked Then
            cmd = "AT+COPS=4,2," + Chr(34) + "22210" + Chr(34) + vbCrLf
            lungtext = 2
        ElseIf rbiliad.Checked Then
            cmd = "AT+COPS=4,2," + Chr(34) + "22250" + Chr(34) + vbCrLf
            lungtext = 2
        ElseIf rbCereg.Checked Then
            cmd = "AT+CEREG?" + vbCrLf
        ElseIf rbBande.Checked Then
            cmd = "AT+CNBP?" + vbCrLf
        ElseIf rbOPENLTE.Checked Then
            cmd = "AT+NETOPEN" + vbCrLf
            lungtext = 2
        ElseIf rbIP.Checked Then
            cmd = "AT+IPADDR" + vbCrLf
            lungtext = 2
        ElseIf rbCloseLte.Checked Then
            cmd = "AT+NETCLOSE" + vbCrLf
            lungtext = 2
        ElseIf rbPOFF.Checked Then
            cmd = "AT+CPOF" + vbCrLf
            lungtext = 2
        ElseIf rbRESET.Checked Then
            cmd = "AT+CRESET" + vbCrLf
            lungtext = 2
        ElseIf rbEsci.Checked Then
            cmd = "AT+COPS=2" + vbCrLf
            lungtext = 2
        ElseIf rbconn.Checked Then
            cmd = "AT+CIPCLOSE=0" + vbCrLf
            lungtext = 2
        Else
            Exit Sub
        End If
        WrWarn("INVIATO COMANDO AT")
        If (seg_cmd = True) Then txtRispAT.Text += "...attendere..." + vbCrLf
        txtRispAT.SelectionStart = txtRispAT.TextLength
        txtRispAT.ScrollToCaret()
        myUsb.LockReceive = False
        SetHandlerIO(10000)
        CaseStatusIO = 112
        ' Timeout per class: 65000 ms for the network list, 40000 ms for network and power
        ' actions, and 7000 ms for simple queries.
        If (lungtext = 1) Then
            TimerTO.Interval = 65000
        ElseIf (lungtext = 2) Then
            TimerTO.Interval = 40000
        Else
            TimerTO.Interval = 7000
        End If
        TimerTO.Enabled = True
        ' Removing the handler before adding it keeps exactly one subscription, however many
        ' commands are sent. `RemoveHandler` does nothing when the handler is not attached.
        RemoveHandler TimerTO.Elapsed, AddressOf TimerTO_Elapsed
        AddHandler TimerTO.Elapsed, AddressOf TimerTO_Elapsed
        myUsb.WriteLine(SerialPortLocal, cmd)
        WaitATCOMMAND = True
        ' The scan controls are disabled while the command is pending.
        EnabDisabScan(False)
    End Sub

    ''' <summary>
    ''' Ends the cell scan: re-enables the scan controls, hides the scan grid and panel, and calls
    ''' `RestoreIoStatus`.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        WrWarn("FINE PROCEDURA DI SCANSIONE CELLE" + vbCrLf +
               "CHIUDERE LA COM E RESETTARE LA PERIFERICA PER RIPRISTINARE IL NORMALE FUNZIONAMENTO")
        EnabDisabScan(True)
        btnNewSCan.Enabled = False
        pnlScan.Visible = False
        DataGridView1.Visible = False
        pnlSelectService.Enabled = True
        Label11.Text = ""
        RestoreIoStatus()
    End Sub

    ''' <summary>
    ''' Builds the same kind of test frame as `btnTxNB_Click` from a fixed code, without zero
    ''' padding. It is not sent or stored.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs)
        Dim cid As UInt16
        Dim ident As UInt16
        Dim myt As Decimal
        Dim dummy As String

        dummy = "12345"
        myt = System.Convert.ToDecimal(dummy)
        ident = (System.Convert.ToInt64(myt) \ 256)
        cid = System.Convert.ToUInt16(myt Mod 256)
        dummy = Hex(cid) + Hex(ident)
        dummy = "AT$SF=00" + dummy + "00025A000000000000" + vbCr
    End Sub

    ''' <summary>
    ''' Shows the APN information dialog as a modal window and disposes of it when it closes.
    ''' </summary>
    Private Sub InfoAPNToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InfoAPNToolStripMenuItem.Click
        Dim myAPN As Dialog4 = New Dialog4
        myAPN.ShowDialog()
        myAPN.Dispose()
    End Sub

    ''' <summary>
    ''' Starts an I/O step pair after the preliminary and transparent-mode checks. If not connected,
    ''' the sync is started and step 5 is queued in `nxtStatusIO`. Otherwise step 5 runs now, with 6
    ''' next, a 5000 timer and `READONEBLOCK` set. `btk2`–`btk5` follow the same pattern with steps
    ''' 7/8, 9/10, 11/12 and 13/14, but without `READONEBLOCK`.
    ''' </summary>
    Private Sub btk1_Click(sender As Object, e As EventArgs) Handles btk1.Click
        If (CheckPreliminary() = False) Then
            Exit Sub
        End If
        If (checkTransparent() = False) Then
            Exit Sub
        End If
        If (connected = False) Then
            btnSync_Click(sender, e)
            nxtStatusIO = 5
        Else
            CaseStatusIO = 5 : nxtStatusIO = 6 : READONEBLOCK = True : SetHandlerIO(5000)
        End If
    End Sub

    Private Sub btk2_Click(sender As Object, e As EventArgs) Handles btk2.Click
        If (CheckPreliminary() = False) Then
            Exit Sub
        End If
        If (checkTransparent() = False) Then
            Exit Sub
        End If
        If (connected = False) Then
            btnSync_Click(sender, e)
            nxtStatusIO = 7
        Else
            CaseStatusIO = 7 : nxtStatusIO = 8 : SetHandlerIO(5000)
        End If
    End Sub

    Private Sub btk3_Click(sender As Object, e As EventArgs) Handles btk3.Click
        If (CheckPreliminary() = False) Then
            Exit Sub
        End If
        If (checkTransparent() = False) Then
            Exit Sub
        End If
        If (connected = False) Then
            btnSync_Click(sender, e)
            nxtStatusIO = 9
        Else
            CaseStatusIO = 9 : nxtStatusIO = 10 : SetHandlerIO(5000)
        End If
    End Sub

    Private Sub btk4_Click(sender As Object, e As EventArgs) Handles btk4.Click
        If (CheckPreliminary() = False) Then
            Exit Sub
        End If
        If (checkTransparent() = False) Then
            Exit Sub
        End If
        If (connected = False) Then
            btnSync_Click(sender, e)
            nxtStatusIO = 11
        Else
            CaseStatusIO = 11 : nxtStatusIO = 12 : SetHandlerIO(5000)
        End If
    End Sub

    Private Sub btk5_Click(sender As Object, e As EventArgs) Handles btk5.Click
        If (CheckPreliminary() = False) Then
            Exit Sub
        End If
        If (checkTransparent() = False) Then
            Exit Sub
        End If
        If (connected = False) Then
            btnSync_Click(sender, e)
            nxtStatusIO = 13
        Else
            CaseStatusIO = 13 : nxtStatusIO = 14 : SetHandlerIO(5000)
        End If
    End Sub

    ''' <summary>
    ''' Sends the free-text AT command from `txtAT` during a GSM transparent session, echoes it into
    ''' the reply box, and allows 60000 ms for the reply. Unlike `btnCSQ_Click`, it does not disable
    ''' the scan controls.
    ''' </summary>
    Private Sub btnAT_Click(sender As Object, e As EventArgs) Handles btnAT.Click
        Dim cmd As String

        If (CheckPreliminary() = False) Then
            Exit Sub
        End If
        WrWarn("")
        If (connected = False) Then
            Exit Sub
        End If
        If (GSMTRANSPARENTON = False) Then
            WrWarn("Funzione di scansione terminata o non disponibile")
            Exit Sub
        End If
        If (txtAT.Text <> "") Then
            cmd = txtAT.Text + vbCrLf
            WrWarn("INVIATO COMANDO AT") : txtRispAT.Text += cmd
            txtRispAT.SelectionStart = txtRispAT.TextLength
            txtRispAT.ScrollToCaret() : myUsb.LockReceive = False : SetHandlerIO(10000) : CaseStatusIO = 112
            TimerTO.Interval = 60000
            TimerTO.Enabled = True
            RemoveHandler TimerTO.Elapsed, AddressOf TimerTO_Elapsed
            AddHandler TimerTO.Elapsed, AddressOf TimerTO_Elapsed
            myUsb.WriteLine(SerialPortLocal, cmd)
            WaitATCOMMAND = True
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides one grid column, passing the call to the UI thread if needed. Column 11 is
    ''' tied to column 3.
    ''' </summary>
    Private Sub MaskColDgw(ByVal myobj As DataGridView, numcol As Integer, myvalue As Boolean)
        Dim myvoi As MkColDgw

        If (myobj.InvokeRequired) Then
            myvoi = New MkColDgw(AddressOf MaskColDgw)
            myobj.Invoke(myvoi, New Object() {myobj, numcol, myvalue})
            Exit Sub
        End If

        myobj.Columns(numcol).Visible = myvalue
        ' When column 11 is hidden, column 3 grows by column 11's width minus 10. When it is shown
        ' again, column 3 goes back to `saveWcol3`.
        If (numcol = 11) Then
            If (myvalue = True) Then
                myobj.Columns(3).Width = saveWcol3
            Else
                myobj.Columns(3).Width = saveWcol3 + myobj.Columns(11).Width - 10
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides `Button6`, `Label99` and `Panel41` together, following `chkIOT`.
    ''' </summary>
    Private Sub EnDisdgw1(enab As Boolean)
        Button6.Visible = enab
        Label99.Visible = enab
        Panel41.Visible = enab
    End Sub

    Private Sub chkIOT_CheckedChanged(sender As Object, e As EventArgs) Handles chkIOT.CheckedChanged
        ' Changes made during startup or under `lockCheckBox` are ignored, so only user changes
        ' switch the labels and the IoT controls.
        If (startup = True) Then
            Exit Sub
        End If
        If (lockCheckBox = True) Then Exit Sub
        If (chkIOT.Checked = True) Then
            Label166.Visible = True
            Label179.Visible = False
            EnDisdgw1(True)
        Else
            Label166.Visible = False
            Label179.Visible = True
            EnDisdgw1(False)
        End If
    End Sub

    ''' <summary>
    ''' Brings the existing `SchemaIOT` window to the front if it is still open. If it was closed, a
    ''' new one is opened next to this form. The first time, a window is opened at its default
    ''' position.
    ''' </summary>
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        If (Not IsNothing(evSchemaIOT)) Then
            If Not evSchemaIOT.IsDisposed Then
                evSchemaIOT.Show() : evSchemaIOT.BringToFront()
                Exit Sub
            Else
                evSchemaIOT = New SchemaIOT
                evSchemaIOT.WindowState = FormWindowState.Normal
                evSchemaIOT.Left = Me.Left + Me.Width + 2
                evSchemaIOT.Top = Me.Top
                evSchemaIOT.Show()
            End If
        Else
            evSchemaIOT = New SchemaIOT : evSchemaIOT.Show()
        End If
    End Sub

    ''' <summary>
    ''' One-shot startup step, because the timer disables itself first. If `foundcmd` is set, the
    ''' connection controls are enabled, the web and socket buttons are clicked, and central type 1
    ''' is selected before the defaults are written.
    ''' </summary>
    Private Sub TimerStart_Tick(sender As Object, e As EventArgs) Handles TimerStart.Tick
        Dim mycodice As String

        TimerStart.Enabled = False
        If (foundcmd) Then
            btnReduce.Enabled = True : btnRead.Enabled = True : btnSync.Enabled = True
            Label143.Enabled = True
            Label144.Enabled = True
            Label145.Enabled = True
            btnWeb_Gray.PerformClick()
            btnSocket.PerformClick()
            Panel26.Enabled = True : cmbCentrale.Enabled = True
            ' `startup` is cleared around the index change, so handlers that return early while it
            ' is True react to this one change. It is then set again until the end of this method.
            startup = False
            cmbCentrale.SelectedIndex = 1
            startup = True
            Panel26.Enabled = False
        End If
        SetDefaultUscite()
        SetDefaultIngressi() ' the 16 input rows that DisplayObject fills
        If (cmbCentrale.SelectedIndex = 1) Or foundcmd Then
            ' The code read from `txtCodice` is saved before `WriteParCollaudo(2)` and put back
            ' afterwards when `foundcmd` is set. It is also copied into `ParUP.CodicePeriferica`.
            mycodice = txtCodice.Text
            If foundcmd Then ParUP.CodicePeriferica = mycodice
            WriteParCollaudo(2)
            If (foundcmd) Then txtCodice.Text = mycodice
        Else
            WriteParCollaudo(1)
        End If
        ' Clearing `startup` here ends the startup phase, so the change handlers guarded by it
        ' become active.
        startup = False
    End Sub

    ''' <summary>
    ''' Filters typing in the account box to hexadecimal: backspace (8), digits 48–57, A–F and a–f.
    ''' Letters are also blocked when `rbU` is checked, which leaves only digits.
    ''' </summary>
    Private Sub txtAccountIOT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAccountIOT.KeyPress
        Dim icheck As Integer
        ich = Asc(e.KeyChar) : If (ich = 8) Then Exit Sub
        icheck = Asc(e.KeyChar)
        If (icheck > 102) Then
            e.Handled = True
            Exit Sub
        End If
        If (icheck < 48) Then
            e.Handled = True
            Exit Sub
        End If
        If (icheck >= 58) And (icheck <= nLabelZone) Then
            e.Handled = True
            Exit Sub
        End If
        If (icheck >= Asc("G")) And (icheck <= 96) Then
            e.Handled = True
            Exit Sub
        End If
        If (icheck >= Asc("a")) And (icheck <= Asc("f")) Then
            If (rbU.Checked) Then e.Handled = True
            Exit Sub
        End If
        If (icheck >= Asc("A")) And (icheck <= Asc("F")) Then
            If (rbU.Checked) Then e.Handled = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Information only: describes the output modes and limits.
    ''' </summary>
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        MsgBox("Le uscite possono essere ""BISTABILI"" oppure ""IMPULSIVE"" con TEMPO PROGRAMMABILE TRA 200 E 25.000 MILLISECONDI." & vbCrLf + vbCrLf +
               "LE USCITE RISERVATE PER AZIONI LOCALI NON POSSONO ESSERE COMANDATE DA REMOTO." & vbCrLf + vbCrLf +
               "Il numero minimo di uscite disponibili è 8; il numero massimo dipende dalla presenza o meno di schede di espansione.", 0 + 0, "USCITE")
    End Sub

    ''' <summary>
    ''' Resets the light-control fields to zero. Assigning the integer 0 to `Text` is converted to
    ''' "0".
    ''' </summary>
    Private Sub btnClearLight_Click(sender As Object, e As EventArgs) Handles btnClearLight.Click
        chkRingOut.Checked = False
        chkRingIn.Checked = False
        txtNumSwitch.Text = "0"
        txtTimeIn.Text = "0"
        txtTimeOut.Text = "0"
        txtCycle.Text = "0"
        txtPause.Text = "0"
        txtMaxCycle.Text = "0"
        txtAlarmExclude.Text = "0"
        txtWirLife.Text = "0"
        txtNumNoLife.Text = "0"
        txtAllarme.Text = 0
        txtSmetti.Text = 0
        txtAlGiorno.Text = 0
    End Sub

    Private Sub CloseToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CloseToolStripMenuItem1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hides the PIN confirmation fields. `lockCheckBox` is raised meanwhile, so handlers that
    ''' check it ignore the changes.
    ''' </summary>
    Private Sub AnnullaPinObject()
        lockCheckBox = True
        txtConfermaPin.Visible = False : btnConferma.Visible = False : txtConfermaPin.Text = ""
        lblRiscrivi.Visible = False
        lockCheckBox = False
    End Sub

    ''' <summary>
    ''' Any user edit of the PIN while connected shows the confirmation box and clears it, so the
    ''' new PIN must be typed twice.
    ''' </summary>
    Private Sub txtPin_TextChanged(sender As Object, e As EventArgs) Handles txtPin.TextChanged
        If (lockCheckBox = True) Then Exit Sub
        If (connected = False) Then
            Exit Sub
        End If
        lockCheckBox = True
        txtConfermaPin.Visible = True : btnConferma.Visible = True : txtConfermaPin.Text = ""
        lblRiscrivi.Visible = True
        lockCheckBox = False
    End Sub

    ''' <summary>
    ''' Four cases. Both fields match and are not empty: accepted. The PIN is set but does not
    ''' match: both are cleared. Only the confirmation is filled: error. Both are empty: the PIN is
    ''' treated as cancelled.
    ''' </summary>
    Private Sub btnConferma_Click(sender As Object, e As EventArgs) Handles btnConferma.Click
        If (txtPin.Text <> "") Then
            If (txtPin.Text = txtConfermaPin.Text) Then
                txtConfermaPin.Visible = False : btnConferma.Visible = False : lblRiscrivi.Visible = False
                WrWarn("PIN OK!")
                Exit Sub
            End If
            ' Clearing `txtPin` here is not guarded by `lockCheckBox`, so `txtPin_TextChanged`
            ' runs and, while connected, keeps the confirmation fields visible for the retry.
            txtPin.Text = "" : txtConfermaPin.Text = "" : txtPin.Focus()
            WrWarn("PIN ERRATO! Riscrivere!" + vbCrLf +
                   "Nel dubbio, rileggere i parametri originali della periferica")
            Exit Sub
        End If
        If (txtConfermaPin.Text <> "") Then
            txtPin.Text = "" : txtConfermaPin.Text = "" : txtPin.Focus()
            WrWarn("PIN ERRATO! Riscrivere!" + vbCrLf +
                   "Nel dubbio, rileggere i parametri originali della periferica")
            Exit Sub
        End If
        txtConfermaPin.Visible = False : btnConferma.Visible = False : lblRiscrivi.Visible = False
        WrWarn("PIN ANNULLATO!" + vbCrLf +
               "Se si esegue la scrittura parametri il PIN sara cancellato completamente")
    End Sub

    ''' <summary>
    ''' Switches both PIN boxes between masked with "#" and plain text. Setting `PasswordChar` to
    ''' `Nothing` (character 0) turns masking off in WinForms.
    ''' </summary>
    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        If (txtPin.PasswordChar = "#") Then
            txtPin.PasswordChar = Nothing : txtConfermaPin.PasswordChar = Nothing
        Else
            txtPin.PasswordChar = "#" : txtConfermaPin.PasswordChar = "#"
        End If
    End Sub

End Class
