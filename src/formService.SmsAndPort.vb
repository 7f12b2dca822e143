' Builds programming and user command SMS texts from the form fields, checks them, and hands them
' to a GSM modem on a serial port. A send puts the phone number and text in shared globals, sets
' gCaseDriver and raises evIOModem. IOModem, which also receives the port's DataFromModem data,
' then chooses InitGsm or IoModemGsm by the value of gCaseDriver. On load the saved port settings
' are read, the saved COM port is opened when the startup flag is set, and the tabs and SMS format
' are adapted to formBase.cmbCentrale. The port settings dialog reports back through
' SetPortParameters, which reopens the port and saves the settings.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports System.Management
Imports System.Timers
Imports System.IO.Ports
Imports RALRINIA.modVirtualCom
Imports RALRINIA.modRalriniaCommon
Imports RALRINIA.modServiceEncode
Imports RALRINIA.ModService

Partial Public Class formService
    Inherits Form

    ' Events
    Public Shared Event evIOModem As evIOModemEventHandler

    ''' <summary>
    ''' Sends the programming SMS built by btnBuildSmsProg_Click. CheckCondition must pass first.
    ''' Text shorter than 12 characters or an empty phone number stops the send, and the reason is
    ''' written to txtModem.
    ''' </summary>
    Private Sub btnSendSmsProg_Click(sender As Object, e As EventArgs) Handles btnSendSmsProg.Click
        If CheckCondition() Then
            '
            ' NESSUNA VERIFICA DI CORRETTEZZA POICHE' NON HO UN RITORNO AUTOMATICO
            '
            If txtSmsProg.Text = "" Or txtSmsProg.Text.Length < 12 Then
                txtModem.Text = vbCrLf & "*** ATTENZIONE: TESTO SMS NON VALIDO! ***"
                Exit Sub
            End If
            If Not String.IsNullOrEmpty(txtPerPhone.Text) Then

                txtModem.Text = "Procedura  di trasmissione SMS di PROGRAMMAZIONE in corso" _
                                & vbCrLf & "Attendere la conferma di inoltro avvenuto da parte del modem locale"
                ' Index 1 is the same central type that formService_Load handles separately. For
                ' every other index the message also warns that a reply SMS may come from the
                ' peripheral.
                If formBase.cmbCentrale.SelectedIndex <> 1 Then
                    txtModem.Text &= vbCrLf & "Attendere l'eventuale sms di riscontro trasmesso dalla periferica" & vbCrLf
                End If

                ' The button is disabled before the send starts, so a second click cannot start
                ' another send while this one runs.
                btnSendSmsProg.Enabled = False


                ' 580 is at least 500, so IOModem routes this request to IoModemGsm and not to
                ' InitGsm.
                gCaseDriver = 580

                ' The modem routines read the number and text from these shared globals rather
                ' than from parameters, so both must be set before evIOModem is raised.
                gTelephoneForSms = txtPerPhone.Text
                gTextForSms = txtSmsProg.Text

                RemHandler()
                ' Raising with Nothing passes no modem text. IOModem stores it in gMsgDaModem, and
                ' if portModem is false it only shows the no-COM warning and returns.
                RaiseEvent evIOModem(Nothing)
            Else
                txtModem.Text = vbCrLf & "*** ATTENZIONE: ERRORE SUL NUMERO DI TELEFONO! ***"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as btnSendSmsProg_Click, but for the user command SMS in txtSmsUser. Here the
    ''' reply warning is always shown, whatever the central type.
    ''' </summary>
    Private Sub btnSendSmsUser_Click(sender As Object, e As EventArgs) Handles btnSendSmsUser.Click
        If CheckCondition() Then
            '
            ' NESSUNA VERIFICA DI CORRETTEZZA POICHE' NON HO UN RITORNO AUTOMATICO
            '
            If txtSmsUser.Text = "" Or txtSmsUser.Text.Length < 12 Then
                txtModem.Text = vbCrLf & "*** ATTENZIONE: TESTO SMS NON VALIDO! ***"
                Exit Sub
            End If
            If Not String.IsNullOrEmpty(txtPerPhone.Text) Then

                txtModem.Text = "Procedura  di trasmissione SMS di PROGRAMMAZIONE in corso" _
                                & vbCrLf & "Attendere la conferma di inoltro avvenuto da parte del modem locale" & vbCrLf _
                                & "Attendere l'eventuale sms di riscontro trasmesso dalla periferica" & vbCrLf

                btnSendSmsUser.Enabled = False

                gCaseDriver = 580

                gTelephoneForSms = txtPerPhone.Text
                gTextForSms = txtSmsUser.Text

                RemHandler()
                RaiseEvent evIOModem(Nothing)
            Else
                txtModem.Text = vbCrLf & "*** ATTENZIONE: ERRORE SUL NUMERO DI TELEFONO! ***"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resets the parameter controls and CommandString, then enables only the inputs the chosen
    ''' command needs. btnBuildUSerSms_Click checks which controls are enabled to decide which
    ''' parameters to validate and append. Clearing txtSmsUser forces a rebuild after each change.
    ''' </summary>
    Private Sub cbCommand_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCommand.SelectedIndexChanged
        gpArea.Enabled = False
        lblZona.Enabled = False
        lblUscita.Enabled = False
        txtOutput.Enabled = False
        txtZona.Enabled = False
        gpArea.Enabled = False
        CommandString = ""
        txtSmsUser.Text = ""

        ' Each CommandString starts with a space because it is appended directly after "PASS
        ' <password>". A selection outside 0 to 9 leaves CommandString empty, and the build button
        ' rejects that.
        Select Case cbCommand.SelectedIndex
            Case 0
                '
                '   STATO IMPIANTO
                '

                CommandString = " STATO IMPIANTO"
            Case 1
                '
                '   INSERISCI IMPIANTO 
                '
                CommandString = " INS IMPIANTO "
                ' Arm and disarm pre-check all three areas, so the default built command is " INS
                ' IMPIANTO ABC" or " DIS IMPIANTO ABC".
                gpArea.Enabled = True
                chkA.Checked = True
                chkB.Checked = True
                chkC.Checked = True
            Case 2
                '
                '   DISINSERISCI IMPIANTO 
                '
                CommandString = " DIS IMPIANTO "
                gpArea.Enabled = True
                chkA.Checked = True
                chkB.Checked = True
                chkC.Checked = True
            Case 3
                '
                '   ESCLUDI ZONA 
                '
                CommandString = " ESC ZONA"
                ' Zone commands take their number from txtZona. Output commands (cases 5 and 6)
                ' use txtOutput instead.
                lblZona.Enabled = True
                txtZona.Enabled = True

            Case 4
                '
                '   INCLUDI ZONA 
                '
                CommandString = " INC ZONA"
                lblZona.Enabled = True
                txtZona.Enabled = True

            Case 5
                '
                '   ATTIVA USCITA
                '
                CommandString = " ATT USCITA"
                lblUscita.Enabled = True
                txtOutput.Enabled = True

            Case 6
                '
                '   DISATTIVA USCITA
                '
                CommandString = " DIS USCITA"
                lblUscita.Enabled = True
                txtOutput.Enabled = True

            Case 7
                '
                '   SUONO ALLARME
                '
                CommandString = " SUONA"

            Case 8
                '
                '   SPEGNI ALLARME
                '
                CommandString = " TACI"

            Case 9
                '
                '   REQUEST STATO CREDITO
                '
                CommandString = " STA CRE"

        End Select
    End Sub
    ''' <summary>
    ''' Builds the user command SMS in txtSmsUser. The password must be numeric and at most six
    ''' characters, a command must be chosen, and the parameter of whichever input
    ''' cbCommand_SelectedIndexChanged enabled is appended. Example: password 1234, command 3 with
    ''' zone 12 and the feedback box unchecked gives "PASS 1234 ESC ZONA 12 #".
    ''' </summary>
    Private Sub btnBuildUSerSms_Click(sender As Object, e As EventArgs) Handles btnBuildUSerSms.Click
        Dim tmpcmd As String = CommandString
        '
        txtSmsUser.Text = ""
        txtModem.Text = ""

        ' Length is checked on the raw text, so "1234567" is refused even though it is numeric.
        If txtPswUser.Text = "" Or Not IsNumeric(txtPswUser.Text) Or txtPswUser.Text.Length > 6 Then
            txtModem.Text = vbCrLf & "*** ATTENZIONE: PASSWORD MANCANTI O NON VALIDE ***"
            Exit Sub
        End If
        If CommandString = "" Then
            txtModem.Text = vbCrLf & "ATTENZIONE: SCEGLIERE UN COMANDO DALLA LISTA COMANDI"
            Exit Sub
        End If

        ' costruisci il sms
        If txtOutput.Enabled Then
            ' Output numbers above 32 are refused by the Val check; for example "33" stops the
            ' build. Zones below allow up to 64.
            If txtOutput.Text = "" Or Not IsNumeric(txtOutput.Text) Or Val(txtOutput.Text) > 32 Then
                txtModem.Text = vbCrLf & "ATTENZIONE: PARAMETRI DI COMANDO USCITA MANCANTI o NON VALIDI"
                Exit Sub
            End If
            ' Each parameter block restarts from CommandString, so only the last enabled block
            ' would count. cbCommand_SelectedIndexChanged enables at most one of the three groups.
            tmpcmd = CommandString
            tmpcmd = tmpcmd & " " & txtOutput.Text
        End If
        If txtZona.Enabled Then
            If txtZona.Text = "" Or Not IsNumeric(txtZona.Text) Or Val(txtZona.Text) > 64 Then
                txtModem.Text = vbCrLf & "ATTENZIONE: PARAMETRI DI COMANDO ZONA MANCANTI o NON VALIDI"
                Exit Sub
            End If
            tmpcmd = CommandString
            tmpcmd = tmpcmd & " " & txtZona.Text
        End If

        If gpArea.Enabled Then
            If Not chkA.Checked And Not chkB.Checked And Not chkC.Checked Then
                txtModem.Text = vbCrLf & "ATTENZIONE: NON E' STATA SELEZIONATA NESSUNA AREA"
                Exit Sub
            End If
            tmpcmd = CommandString
            ' Area letters are joined without separators in the order A, B, C; with only A and C
            ' checked a disarm gives " DIS IMPIANTO AC".
            If chkA.Checked Then
                tmpcmd = tmpcmd & "A"
            End If
            If chkB.Checked Then
                tmpcmd = tmpcmd & "B"
            End If
            If chkC.Checked Then
                tmpcmd = tmpcmd & "C"
            End If
        End If
        '
        '   compilazione del sms
        '
        If txtPswUser.Text <> "" Then
            ' The command text carries its own leading space, so no separator is added after the
            ' password.
            txtSmsUser.Text = "PASS " & txtPswUser.Text & tmpcmd
        Else
            txtModem.Text = vbCrLf & "*** ATTENZIONE: PARAMETRI DI COSTRUZIONE SMS INCOMPLETI! ***"
            Exit Sub
        End If
        ' With the feedback box unchecked, " #" becomes the last token. btnBuildSmsProg_Click uses
        ' the same rule for the keyword-format programming SMS.
        If Not chkFeedbackSollecito.Checked Then
            txtSmsUser.Text &= " #"
        End If

    End Sub
    '
    '   FORM LOAD
    '
    Private Sub formService_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Manual start position lets the Location below place the form relative to formBase's tab
        ' control and warning label.
        StartPosition = FormStartPosition.Manual
        Location = New Point(formBase.Left + formBase.TabControl1.Left + 120, formBase.Top + formBase.lblRifPanel.Top + 20)

        formBase.lbl_Warning.Text = "ATTENZIONE" & vbCrLf _
                                            & "IL CAVO USB NON DEVE ESSERE COLLEGATO" & vbCrLf _
                                            & "A NESSUNA PERIFERICA LOCALE"

        ' GetPreferences loads the save* fields that SetPortParameters compares against and
        ' SavePreferences writes back, so it must run before any port change.
        GetPreferences()
        '
        '   Ricerca delle COM PORTS PER IMPOSTARE IL MODEM GSM
        '
        SerialPortGsm = New clsComPort
        SerialPortGsm.SavedPortName = My.MySettings.Default.ModemComPort
        SerialPortGsm.SavedBitRate = My.MySettings.Default.ModemBitRate
        SerialPortGsm.SavedHandshake = My.MySettings.Default.ModemHandshake
        savedStartupGsm = My.MySettings.Default.ModemOpenComOnStartup
        InitComPort(SerialPortGsm, savedStartupGsm)

        '
        '   cancellazione tab2
        '
        TabControl1.TabPages.Remove(TabPage2)
        '
        '   prelevo i dati sui parametri attuali dal form base
        '
        txtPublicIP.Text = formBase.txtPublicIp.Text
        ' The receive port is only checked for being numeric in btnBuildSmsProg_Click and is not
        ' placed in the SMS.
        txtMyPort.Text = formBase.txtPortDevice.Text
        '
        If Not formBase.WebSelect Then
            ' This is only a warning; loading continues when formBase.WebSelect is false.
            txtModem.Text &= vbCrLf & "*** ATTENZIONE: IL SERVER LOCALE DI SERVIZIO NON E' ATTIVO! ***"
        End If
        ' TabPages indexes here refer to the collection after TabPage2 was removed above. Which
        ' radio button is checked decides the format in btnBuildSmsProg_Click: rbSmsDunia gives
        ' the keyword format, anything else gives the framed "<...>" format.
        Select Case formBase.cmbCentrale.SelectedIndex
            Case 1

                '
                '   PERSEO : visibile solo il TAB di programmazione e Service
                '
                '
                If PerBellalin Then
                    TabControl1.TabPages(0).Text = " SERVICE "
                    TabControl1.TabPages(1).Text = " Programmazione "
                    rbSmsPerseo.Checked = True

                    gbUlisse.Enabled = True

                    gbDunia.Text = "Periferica in ambiente ULIXE"

                    Label25.Visible = True

                Else
                    TabControl1.TabPages(1).Text = " Programmazione e Service "
                    ' Without PerBellalin, TabPage1 is also removed, leaving a single page renamed
                    ' for both programming and service.
                    TabControl1.TabPages.Remove(TabPage1)

                    rbSmsPerseo.Checked = True

                    gbUlisse.Enabled = True
                    '
                    ' disabilita il box opzioni Dunia
                    '
                    gbDunia.Enabled = False
                    Label25.Visible = False
                End If
            ' Every other index checks rbSmsDunia, so btnBuildSmsProg_Click builds the keyword
            ' format and the gbUlisse options are disabled.
            Case Else
                '
                '   ALTRE TIPOLOGIE DI PERIFERICA
                '
                TabControl1.TabPages(1).Text = " Programmazione "
                rbSmsDunia.Checked = True

                gbUlisse.Enabled = False

                gbDunia.Enabled = True
                Label25.Visible = False

        End Select
        txtcode.Text = formBase.txtCodice.Text
        '
        '   I COMANDI ESTESI VENGONO RILASCIATI DA 1.0.x.49 in poi e solo su encoder ASK02FYR
        '
        If Not formBase.FlagSmsEstesi Then
            ' Without FlagSmsEstesi the reset button is disabled, and btnBuildSmsProg_Click also
            ' leaves out the T1 and ID tokens.
            btnSmsReset.Enabled = False
        End If

        ' disabilita la groupbox di scelta programmazione nel form base
        savegpbx1 = formBase.Panel26.Enabled
        ' The previous Enabled state of formBase.Panel26 is kept in savegpbx1 before the panel is
        ' disabled.
        formBase.Panel26.Enabled = False


        ' IOModem handles both data arriving from the port and evIOModem. Button-driven steps and
        ' modem replies therefore go through the same dispatcher and share gCaseDriver.
        AddHandler SerialPortGsm.DataFromModem, AddressOf IOModem
        AddHandler evIOModem, AddressOf IOModem

    End Sub
    ''' <summary>
    ''' Looks for the saved port name among the detected ports. When it is found and stup is true,
    ''' the port is opened with the saved bit rate and handshake and the lamp turns green. When
    ''' ports exist but the saved one is absent, or no port exists, portModem becomes false, the
    ''' lamp turns silver and a no-modem warning is shown. ParameterChanged is set True only in the
    ''' case where ports exist but the saved one is absent.
    ''' </summary>
    Private Sub InitComPort(ByRef Serial As clsComPort, ByRef stup As Boolean)
        '
        '   Ricerca delle COM PORTS PER IMPOSTARE IL MODEM GSM
        '
        '
        Serial.FindComPorts()
        Dim found As Boolean = False

        If Serial.comExist Then
            For Each foundPort As Object In Serial.myComList

                ' The match is exact string equality on the port name, so "COM3" does not match
                ' "com3".
                If foundPort.ToString = Serial.SavedPortName Then
                    ' imposta la com port savedport 
                    ' se l apertura all'avvio è attiva apri la porta
                    ' altrimenti è gia impostata dall ultimo utilizzo fatto
                    '
                    Dim userPort As String = foundPort.ToString

                    lbl_Warning.Text &= "Default Modem: " & userPort & " "
                    ' With stup false the port is recognised but left closed, and portModem is not
                    ' changed here.
                    If stup Then
                        Serial.SelectedPort.PortName = Serial.SavedPortName
                        Serial.PortChanged = True
                        Serial.SelectedPort.BaudRate = Serial.SavedBitRate
                        Serial.SelectedPort.Handshake = Serial.SavedHandshake
                        Serial.OpenComPort()
                        stup = True
                        lbl_Warning.Text &= " APERTA "
                        portModem = True
                        pcbModem.BackColor = Color.Lime
                    End If
                    found = True
                    ' False records that the saved settings matched a detected port.
                    Serial.ParameterChanged = False
                    Exit For
                End If
            Next
            If Not found Then
                portModem = False
                pcbModem.BackColor = Color.Silver
                txtModem.Text = vbCrLf & "*** ATTENZIONE: NON E' PRESENTE NESSUNA CONNESSIONE CON MODEM GSM***"
                Serial.ParameterChanged = True
                Exit Sub
            End If
        Else
            portModem = False
            pcbModem.BackColor = Color.Silver
            found = True
            txtModem.Text = vbCrLf & "*** ATTENZIONE: NON E' PRESENTE NESSUNA CONNESSIONE CON MODEM GSM***"
        End If

    End Sub
    Private Sub btnBuildSmsProg_Click(sender As Object, e As EventArgs) Handles btnBuildSmsProg.Click
        ' pulisce la textbox del sms da costruire
        txtSmsProg.Text = ""
        txtModem.Text = ""
        txtCriptoPsw.Text = ""

        If rbSmsDunia.Checked Then
            ' txtMyPort is validated here even though the keyword SMS does not include it.
            If txtMyPort.Text = "" Or Not IsNumeric(txtMyPort.Text) Then
                txtModem.Text &= vbCrLf & "*** ATTENZIONE: PORTA DI RICEZIONE NON VALIDA! ***"
                Exit Sub
            End If
            ' A password longer than six characters is refused.
            If txtMyPassword.Text = "" Or Not IsNumeric(Val(txtMyPassword.Text)) Or txtMyPassword.Text.Length > 6 Then
                txtModem.Text = vbCrLf & "*** ATTENZIONE: PASSWORD DI SERVICE MANCANTE O NON VALIDA ***"
                Exit Sub
            End If
            If Not String.IsNullOrEmpty(txtMyPassword.Text) And Not String.IsNullOrEmpty(txtMyIdent.Text) Then
                ' The typed service password is encoded with txtMyIdent by
                ' modServiceEncode.Encode. The SMS carries that encoded value, not the password
                ' itself.
                txtCriptoPsw.Text = modServiceEncode.Encode(txtMyPassword.Text, txtMyIdent.Text)
            Else
                txtModem.Text = vbCrLf & "*** ATTENZIONE: PARAMETRI DI COSTRUZIONE SMS INCOMPLETI! ***"
                Exit Sub
            End If
            ' testa il messaggio
            txtSmsProg.Text = "PASS " & txtCriptoPsw.Text & " CONFIG "

            If txtApnProg.Text <> "" Then
                txtSmsProg.Text &= "AP " & txtApnProg.Text & " "
            End If
            ' T1 and ID are added only when formBase.FlagSmsEstesi is set, the same flag that
            ' enables the reset button in formService_Load.
            If formBase.FlagSmsEstesi Then
                If txtTelForCassio.Text <> "" Then
                    txtSmsProg.Text &= "T1 " & txtTelForCassio.Text & " "
                End If
                If txtCodeCassio.Text <> "" Then
                    txtSmsProg.Text &= "ID " & txtCodeCassio.Text & " "
                End If
            End If
            If txtIp1Prog.Text <> "" Then
                txtSmsProg.Text &= "S1 " & txtIp1Prog.Text & " "
            End If
            If txtIP2Prog.Text <> "" Then
                txtSmsProg.Text &= "S2 " & txtIP2Prog.Text & " "
            End If
            If txtRemPort1.Text <> "" Then
                txtSmsProg.Text &= "P1 " & txtRemPort1.Text & " "
            End If
            If txtRemPort2.Text <> "" Then
                txtSmsProg.Text &= "P2 " & txtRemPort2.Text & " "
            End If
            '
            '   Porte locali del cassio
            '
            If txtLocalPort1.Text <> "" Then
                txtSmsProg.Text &= "L1 " & txtLocalPort1.Text & " "
            End If
            If txtLocalPort2.Text <> "" Then
                txtSmsProg.Text &= "L2 " & txtLocalPort2.Text & " "
            End If
            ' "GPRS 170" has no trailing space, so with feedback unchecked the text ends "GPRS 170
            ' #".
            If chkProgGprs.Checked Then
                txtSmsProg.Text &= "GPRS 170"
            End If

            If Not chkFeedbackSollecito.Checked Then
                txtSmsProg.Text &= " #"
            End If
        Else
            '
            '   modalita' ulisse 
            '
            If txtRemPort1.Text = "" Or Not IsNumeric(txtRemPort1.Text) Then
                txtModem.Text &= vbCrLf & "*** ATTENZIONE: PARAMETRO PORTA REMOTA MANCANTE O NON VALIDO! ***"

                If Not formBase.foundcmd Then
                    Exit Sub
                End If
            End If

            If txtIp1Prog.Text = "" Then
                txtModem.Text &= vbCrLf & "*** ATTENZIONE: PARAMETRO INDIRIZZO IP SERVER 1 MANCANTE! ***"
                If Not formBase.foundcmd Then
                    Exit Sub
                End If
            End If
            txtSmsProg.Text = "<"

            If txtApnProg.Text <> "" Then
                txtSmsProg.Text &= txtApnProg.Text & vbCr
            Else
                txtSmsProg.Text &= vbCr
            End If
            txtSmsProg.Text &= vbCr
            txtSmsProg.Text &= vbCr
            If txtIp1Prog.Text <> "" Then
                txtSmsProg.Text &= txtIp1Prog.Text & ":" & txtRemPort1.Text & vbCr
            Else
                txtSmsProg.Text &= vbCr
            End If

            If txtIP2Prog.Text <> "" Then
                txtSmsProg.Text &= txtIP2Prog.Text & ":" & txtRemPort2.Text & vbCr
            Else
                txtSmsProg.Text &= vbCr
            End If
            If txtLocalPort1.Text <> "" Then
                txtSmsProg.Text &= txtLocalPort1.Text & vbCr
            Else
                txtSmsProg.Text &= vbCr
            End If
            ''''''''' TELEFONO CASSIO '''''''''
            If txtTelForCassio.Text <> "" Then
                txtSmsProg.Text &= txtTelForCassio.Text & vbCr
            Else
                txtSmsProg.Text &= vbCr
            End If

            ' CODICE PER PASSWORD
            If txtCodeCassio.Text <> "" Then
                txtSmsProg.Text &= txtCodeCassio.Text & vbCr
            Else
                txtSmsProg.Text &= vbCr
            End If
            ' The same sixteen-character literal fills this line in every framed SMS.
            txtSmsProg.Text &= "0000000000000000" & vbCr
            ' keep alive server
            If txtKeepCassio.Text <> "" Then
                ' Unlike the other fields, keep-alive text gets no trailing carriage return, so
                ' when it is present ">" follows it directly.
                txtSmsProg.Text &= txtKeepCassio.Text
            Else
                txtSmsProg.Text &= vbCr
            End If
            txtSmsProg.Text &= ">"
        End If
    End Sub

    '
    '   2^ SELEZIONE DEL MENU DELLA DESTRA CON LA COMPOSIZIONE DI UNA DATA PASSWORD
    '
    Private Sub TabControl1_Click(sender As Object, e As EventArgs) Handles TabControl1.Click
        ' The user password field is enabled only on index 1. Because formService_Load removed
        ' TabPage2 and may have removed TabPage1, the index counts only the remaining pages.
        If TabControl1.SelectedIndex = 0 Then
            Label12.Enabled = False
            txtPswUser.Enabled = False
        ElseIf TabControl1.SelectedIndex = 1 Then
            Label12.Enabled = True
            txtPswUser.Enabled = True
        Else
            Label12.Enabled = False
            txtPswUser.Enabled = False
        End If
    End Sub

    Private Sub btnComGsm_Click(sender As Object, e As EventArgs) Handles btnComGsm.Click
        SetSerialParam(SerialPortGsm)
    End Sub
    ''' <summary>
    ''' Shows the evMyComSetting dialog modally, preloaded with the port object and the startup
    ''' flag. ParameterChanged is cleared before the dialog opens, and SetPortParameters sets it
    ''' again when the dialog reports a change. The actual reconfiguration arrives through
    ''' evMyComSetting.UserInterfacePortSettings. An IOException marks the modem unavailable and
    ''' shows the exception text.
    ''' </summary>
    Private Function SetSerialParam(ByVal mycls As clsComPort) As Boolean
        Try
            evMyComSetting.WindowState = FormWindowState.Normal
            evMyComSetting.BringToFront()
            evMyComSetting.Text = "COM per modem Gsm"
            Dim savedStartup As Boolean = savedStartupGsm

            evMyComSetting.DisplayComPorts(mycls, savedStartup)

            mycls.ParameterChanged = False
            evMyComSetting.ShowDialog()
            Select Case evMyComSetting.DialogResult
                Case System.Windows.Forms.DialogResult.Yes

                Case System.Windows.Forms.DialogResult.Cancel
                    '   nessuno scambio 

            End Select
        Catch ex As IOException
            lbl_Warning.Text = ex.ToString
            portModem = False
            pcbModem.BackColor = Color.Silver
        End Try
    End Function
    ''' <summary>
    ''' Applies the dialog's settings. With openCom, it closes the previous port if the name differs
    ''' from saveModemPortName and that port was open. It then closes SelectedPort, applies the
    ''' name, rate and handshake, records them in the save* fields, opens the port and saves the
    ''' preferences. Without openCom it closes the port and marks the modem unavailable. Each caught
    ''' exception leaves portModem false, the lamp silver and the exception text in lbl_Warning.
    ''' </summary>
    Public Sub SetPortParameters(ByVal userPort As String, ByVal userBitRate As Integer, ByVal userHandshake As Handshake, ByVal openStup As Boolean, ByVal changed As Boolean, ByVal openCom As Boolean, ByVal typeCom As Integer) Handles evMyComSetting.UserInterfacePortSettings
        Try

            ' memorizza le preferenze qualora esistano
            lbl_Warning.Text = ""
            If openCom Then
                If changed Then
                    SerialPortGsm.ParameterChanged = True
                    txtModem.Text = vbCrLf & "*** Cambio parametri Porta modem. ***"
                End If
                ' chiude la vecchia porta se gia aperta
                If userPort <> saveModemPortName Then
                    SerialPortGsm.PortChanged = True
                    If saveModemPortName <> "" AndAlso saveModemPortOpen Then
                        SerialPortGsm.CloseComPort(SerialPortGsm.SelectedPort)
                    End If
                End If
                ' PreviousPort is assigned SelectedPort before that port is closed and its
                ' properties changed.
                SerialPortGsm.PreviousPort = SerialPortGsm.SelectedPort
                SerialPortGsm.CloseComPort(SerialPortGsm.SelectedPort)
                SerialPortGsm.SelectedPort.PortName = userPort
                SerialPortGsm.SelectedPort.BaudRate = userBitRate
                SerialPortGsm.SelectedPort.Handshake = userHandshake
                saveModemBitRate = SerialPortGsm.SelectedPort.BaudRate
                saveModemdHandshake = SerialPortGsm.SelectedPort.Handshake
                saveModemPortName = SerialPortGsm.SelectedPort.PortName
                savedStartupGsm = openStup
                ' The save* fields and savedStartupGsm are updated before OpenComPort. If opening
                ' throws, they already hold the new values, but SavePreferences is skipped.
                SerialPortGsm.OpenComPort()
                saveModemPortOpen = True
                portModem = True
                pcbModem.BackColor = Color.Lime
                lbl_Warning.Text &= SerialPortGsm.SelectedPort.PortName & " APERTA"
                txtModem.Text = ""
                SavePreferences()
            Else
                portModem = False
                pcbModem.BackColor = Color.Silver
                ' ParameterChanged is cleared only when the dialog reported no change.
                If Not changed Then
                    SerialPortGsm.ParameterChanged = False
                End If
                SerialPortGsm.CloseComPort(SerialPortGsm.SelectedPort)
                saveModemPortOpen = False
                lbl_Warning.Text = SerialPortGsm.SelectedPort.PortName & " CHIUSA"
            End If
        Catch ex2 As InvalidOperationException
            portModem = False
            pcbModem.BackColor = Color.Silver
            lbl_Warning.Text = ex2.ToString
        Catch ex As UnauthorizedAccessException
            portModem = False
            pcbModem.BackColor = Color.Silver
            lbl_Warning.Text = ex.ToString
        Catch ex2 As IOException

            portModem = False
            pcbModem.BackColor = Color.Silver
            lbl_Warning.Text = ex2.ToString
        End Try
    End Sub
    ''' <summary>
    ''' Writes the save* fields and the startup flag to the application settings. GetPreferences
    ''' reads the same four keys back.
    ''' </summary>
    Private Sub SavePreferences()
        My.MySettings.Default.ModemComPort = saveModemPortName
        My.MySettings.Default.ModemBitRate = saveModemBitRate
        My.MySettings.Default.ModemHandshake = saveModemdHandshake
        My.MySettings.Default.ModemOpenComOnStartup = savedStartupGsm
        ' Mono's Save writes a setting not set in this run as empty: set the public-IP address too
        My.MySettings.Default.ExternalIpUrl = My.MySettings.Default.ExternalIpUrl
        My.MySettings.Default.Save()
    End Sub
    Private Sub GetPreferences()
        saveModemPortName = My.MySettings.Default.ModemComPort
        saveModemBitRate = My.MySettings.Default.ModemBitRate
        saveModemdHandshake = My.MySettings.Default.ModemHandshake
        savedStartupGsm = My.MySettings.Default.ModemOpenComOnStartup
    End Sub
    '
    '   INIZIALIZZAZIONE MODEM GSM
    '
    Private Sub btnInitModem_Click(sender As Object, e As EventArgs) Handles btnInitModem.Click
        '
        '   INIZIALIZZAZIONE MODEM. INVIO COMANDI AT PER PULIRE EFFETTIVAMENTE
        '   IL FLUSSO E NOTIFICARE ALL'UTENTE SE MANCANO PARAMETRI A SIM CARD
        '
        If Not portModem Then
            ' Without an open port nothing is reset, so the driver state from any earlier run is
            ' kept.
            txtModem.Text = vbCrLf & "*** ATTENZIONE: NON C'E' NESSUNA COM APERTA PER COMUNICARE CON IL MODEM GSM! ***"
            Exit Sub
        End If
        lblStatoModem.Text = "-"

        ' The button stays disabled after a successful start and is re-enabled only in the
        ' exception handler below.
        btnInitModem.Enabled = False

        Try
            txtModem.Text = ""
            '
            ' CARICAMENTO RUTINE SERIALI GSM
            '
            InitModem()

            '
            '   INIZIALIZZA TIMER DI GESTIONE ERRORE DEL MODEM
            '
            '
            '  RIMOZIONE PRECEDENTI VARIABILI
            '
            RemoveHandler TimModemTO.Elapsed, AddressOf TimModemTO_Elapsed
            RemoveHandler TimWaitMsg.Elapsed, AddressOf TimWaitMsg_Elapsed
            RemoveHandler evIOModem, AddressOf IOModem

            ' Intervals are in milliseconds: 15000 gives TimModemTO 15 seconds and 6000 gives
            ' TimWaitMsg 6 seconds.
            TimModemTO.Interval = 15000
            TimWaitMsg.Interval = 6000

            TimModemTO.Enabled = True
            TimWaitMsg.Enabled = True

            AddHandler evIOModem, AddressOf IOModem

            AddHandler TimModemTO.Elapsed, AddressOf TimModemTO_Elapsed

            ' The timers are enabled before this first event, so their count starts with the
            ' initialization sequence.
            RaiseEvent evIOModem(Nothing)

        Catch ex As Exception
            btnInitModem.Enabled = True
        End Try
    End Sub
    '
    '   LETTURA CONTINUA DA PORTA SERIALE DAL MODEM GSM
    '
    Private Sub IOModem(ByRef msg As String)
        '
        '   IMPOSTA I COMANDI IN BASE ALL'ARRIVO DA RIGA DI COMANDO
        '   PER LA GESTIONE COMPLETA DEL MODEM GSM
        '   IL NUMERO DA CASE DEVE ESSERE 5XX
        '
        If Not portModem Then
            ' Every call, whether from the port or from evIOModem, stops here while portModem is
            ' false.
            txtModem.Text = vbCrLf & "*** ATTENZIONE: NON C'E' NESSUNA COM APERTA PER COMUNICARE CON IL MODEM GSM! ***"
            Exit Sub
        End If

        ' The incoming text is stored in gMsgDaModem for the driver routines and CheckRxOk.
        ' gCaseDriver then picks the routine: below 500 (for example 0 after InitModem) runs
        ' InitGsm, and 500 or more (for example 580 from the send buttons) runs IoModemGsm.
        gMsgDaModem = msg
        If gCaseDriver < 500 Then
            InitGsm(SerialPortGsm)
        Else
            IoModemGsm(SerialPortGsm)
        End If
    End Sub
    '
    '   ROUTINES DEL MODEM 
    '
    Public Sub InitModem()
        ' Resets the shared driver globals so that the next IOModem call starts again from case 0
        ' with an empty message buffer and gRetryModem at 3.
        gRegistered = False
        gDataModemConnect = False
        gMsgDaModem = ""
        gToLong = False
        gToShort = True
        gToSessioneModem = 0
        gRetryModem = 3
        gCaseDriver = 0
        gNextCase = 0
        gOriginalStatus = 0
        gGprs = False
    End Sub
    ''' <summary>
    ''' Returns True when gMsgDaModem contains "OK" anywhere. CompareMethod.Text makes the search
    ''' case-insensitive, so "ok" passes, as does any longer word containing it. An empty buffer or
    ''' "ERROR" returns False.
    ''' </summary>
    Public Function CheckRxOk() As Boolean

        If Len(gMsgDaModem) > 0 Then
            If InStr(1, gMsgDaModem, "OK", CompareMethod.Text) > 0 Then
                ' messaggio valido
                CheckRxOk = True
            Else
                CheckRxOk = False
            End If
        Else
            CheckRxOk = False
        End If
    End Function


End Class
