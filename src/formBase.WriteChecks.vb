' Validates and corrects the form's parameter fields, then starts writing them from ParUP to the
' device. btnWrite_Click runs a fixed chain of gates: transparent check, type-change check, PIN
' reset, CheckPreliminary, a completed read, modem confirmation, CheckRangeVari, connection,
' output and input confirmation, and CheckDuplicati. Any failing gate leaves the sub before ParUP
' is edited. After the gates pass, fixed defaults go into ParUP, SetDefaultNoAlarmx clears
' alarm-panel settings, and startCase is set before SetHandlerIO(5000). CreateTargetModified walks
' the StrId3 table from mypar.startCase and advances startCase until CheckDV accepts an entry.
Imports System.Management
Imports System.Text

Partial Public Class formBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calls CaseParamTarget(ParUP, 0) and then DisplayObject(ParUP). Each Boolean result is kept
    ''' only in i and does not change what runs next.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim i As Boolean
        i = CaseParamTarget(ParUP, 0)
        If i = False Then
            i = i
        End If
        i = DisplayObject(ParUP)
        If i = False Then
            i = i
        End If

        Return

    End Sub

    ''' <summary>
    ''' Returns False after a WrWarn message when a rule blocks the write, and True otherwise. As a
    ''' side effect it rewrites many text boxes in place, so later steps read the clamped values
    ''' rather than what the user typed.
    ''' </summary>
    Private Function CheckRangeVari() As Boolean

        Dim i As Integer
        Dim nRif As Integer
        Dim maxDay As Integer


        nRif = 0
        ' With IOT checked, the SMS window and count are forced to 240 and 2. txtSmsToServer is
        ' therefore never empty here, and nRif is always read from txtSopSms.
        If chkIOT.Checked Then
            txtWinSmsServer.Text = "240"
            txtSmsToServer.Text = "2"
            If txtSmsToServer.Text <> "" Then
                nRif = Val(txtSopSms.Text)
            End If
            maxDay = 0
            Dim minRifDay As Integer = 25
            Try
                maxDay = Val(txtMaxDay.Text)
            Catch ex As Exception

            End Try
            ' Whatever was parsed, maxDay becomes 140 and the box is rewritten, so the branch
            ' below resolves minRifDay to 25.
            maxDay = 140
            txtMaxDay.Text = 140
            If nRif > 0 Then
                If maxDay = 140 Then
                    minRifDay = 25
                ElseIf maxDay = 100 Then
                    minRifDay = 30
                ElseIf maxDay = 50 Then
                    minRifDay = 60
                End If
                ' Example: nRif 10 is raised to 25 and nRif 2000 is lowered to 1440 (60 * 24). An
                ' nRif of 0 skips both clamps and leaves txtSopSms as it is.
                If nRif < minRifDay Then
                    txtSopSms.Text = minRifDay.ToString()
                End If
                If nRif > (60 * 24) Then
                    txtSopSms.Text = (60 * 24).ToString()
                End If
            End If
        Else
            ' Without IOT, a zero (or non-numeric, which Val reads as 0) SMS window or count
            ' rejects the write. Otherwise the periodic SMS value is reset to 0.
            If Val(txtWinSmsServer.Text) = 0 Or Val(txtSmsToServer.Text) = 0 Then
                WrWarn("ATTENZIONE" & vbCrLf & _
                       "NUMERO SMS SENZA LIMITI - CORREGGERE")
                Return False
            Else
                txtSopSms.Text = "0"
            End If
        End If

        Dim bErr As Boolean
        bErr = False
        ' Clearing the account when IOT is off means the rbU test below sees an empty string,
        ' which has length 0 and no letters, so it passes.
        If chkIOT.Checked = False Then
            txtAccountIOT.Text = ""
        End If
        ' With rbU checked, an account of 5 or more characters is rejected outright. A shorter one
        ' is searched for A, B, C, D and E in turn, and the first hit sets bErr. IndexOf with a
        ' string argument is case-sensitive, so lowercase letters are not caught.
        If rbU.Checked Then
            If txtAccountIOT.Text.Length < 5 Then
                Dim strlet As String

                strlet = "A"
                If txtAccountIOT.Text.IndexOf(strlet) <> -1 Then
                    bErr = True
                Else
                    strlet = "B"
                    If txtAccountIOT.Text.IndexOf(strlet) <> -1 Then
                        bErr = True
                    Else
                        strlet = "C"
                        If txtAccountIOT.Text.IndexOf(strlet) <> -1 Then
                            bErr = True
                        Else
                            strlet = "D"
                            If txtAccountIOT.Text.IndexOf(strlet) <> -1 Then
                                bErr = True
                            Else
                                strlet = "E"
                                If txtAccountIOT.Text.IndexOf(strlet) <> -1 Then
                                    bErr = True
                                Else
                                    strlet = "F"
                                End If
                            End If
                        End If
                    End If
                End If
            Else
                WrWarn("ATTENZIONE" & vbCrLf & _
                            "NUMERO DIGIT PER UN ACCOUNT CONTACT-ID NON AMMESSO!")
                Return False
            End If
        End If
        If bErr Then
            WrWarn("ATTENZIONE. IL FORMATO DELL'ACCOUNT CONTACT-ID CONTIENE" & vbCrLf & _
                   "DIGIT CHE NON SONO AMMESSI: MODIFICARE!")
            Return False
        End If

        ' The clamps keep the SMS window within 60..250, the SMS count at most 20, txtCMMd at
        ' least 70 and txtRPTO at least 7000. Empty or non-numeric text reads as 0 and is raised
        ' to the minimum.
        If Val(txtWinSmsServer.Text) < 60 Then
            txtWinSmsServer.Text = "60"
        End If
        If Val(txtWinSmsServer.Text) > 250 Then
            txtWinSmsServer.Text = "250"
        End If
        If Val(txtSmsToServer.Text) > 20 Then
            txtSmsToServer.Text = "20"
        End If
        If Val(txtCMMd.Text) < 70 Then
            txtCMMd.Text = "70"
        End If
        If Val(txtRPTO.Text) < 7000 Then
            txtRPTO.Text = "7000"
        End If

        ' lockCheckBox is raised while these controls are changed from code and lowered
        ' afterwards. The same pattern is used around txtPin and the modem prompt in
        ' btnWrite_Click.
        lockCheckBox = True
        chkSms2.Checked = False
        chkSms3.Checked = False
        chkSms4.Checked = False
        chkData1.Checked = False
        chkData2.Checked = False
        chkData3.Checked = False
        chkData4.Checked = False

        ' chkDeregistrato is cleared only when DEREG is False. Otherwise it keeps its current
        ' state.
        If DEREG = False Then
            chkDeregistrato.Checked = False
        End If
        chkOnlyFromRubrica.Checked = False
        txtRetryGsm.Text = "2"
        lockCheckBox = False
        txtRetryGsm.Text = 2

        ' A keep-alive of 0 is left alone. Any positive value is clamped to 30..900, e.g. 10
        ' becomes 30.
        If Val(txtGprsKeepAlive.Text) > 0 Then
            If Val(txtGprsKeepAlive.Text) < 30 Then
                txtGprsKeepAlive.Text = "30"
            ElseIf Val(txtGprsKeepAlive.Text) > 900 Then
                txtGprsKeepAlive.Text = "900"
            End If
        End If
        Dim temp As Integer
        ' txtSopGprs is read as minutes and converted to seconds. A nonzero result under 300 s is
        ' raised to 5 minutes, e.g. 3 gives 180, the box becomes "5" and temp becomes 300.
        temp = Val(txtSopGprs.Text) * 60
        If temp > 0 Then
            If temp < 300 Then
                txtSopGprs.Text = "5"
                temp = 300
            End If
        End If
        ' The periodic interval must be at least 1.5 times the keep-alive. With temp 300, a
        ' keep-alive of 200 gives 300, which is not less than 300, so it passes; 201 gives 301.5
        ' and fails.
        If temp > 0 Then
            i = Val(txtGprsKeepAlive.Text)
            If i > 0 Then
                If temp < (i * 1.5) Then
                    WrWarn("ATTENZIONE" & vbCrLf & _
                           "Il tempo tra trasmissioni periodiche di sopravvivenza ed il tempo tra trasmissioni" & vbCrLf & _
                           "di mantenimento è troppo ravvicinato. CORREGGERE I PARAMETRI.")
                    Return False
                End If
            End If
        End If
        ' This test reads txtSopGprs again rather than temp. For example, a value raised to 5
        ' gives 300 in both tests, and a keep-alive of 250 already fails the 1.5 test (300 against
        ' 375). A keep-alive equal to the periodic interval is also rejected.
        If Val(txtGprsKeepAlive.Text) > 0 And temp > 0 Then
            If Val(txtGprsKeepAlive.Text) > (Val(txtSopGprs.Text) * 60) Or Val(txtGprsKeepAlive.Text) = (Val(txtSopGprs.Text) * 60) Then
                WrWarn("ATTENZIONE" & vbCrLf & _
                       "Attenzione: L'intervallo tra trasmissioni di mantenimento deve essere inferiore" & vbCrLf & _
                       "a quello tra trasmissioni periodiche. CORREGGERE I PARAMETRI!.")
                Return False
            End If
        End If

        ' A nonzero LAN periodic value under 5 is raised to 5. A value of 0 is kept.
        If Val(txtSopLan.Text) > 0 Then
            If Val(txtSopLan.Text) < 5 Then
                txtSopLan.Text = "5"
            End If
        End If

        ' Out-of-range values are replaced by fixed defaults rather than clamped to the nearest
        ' bound. A retry of 7 becomes 2, and a GPRS connect wait of 10 or 90 becomes 22.
        If Val(txtRetryIp.Text) < 1 Or Val(txtRetryIp.Text) > 6 Then
            txtRetryIp.Text = "2"
        End If

        If Val(txtWaitGprsConnect.Text) < 15 Or Val(txtWaitGprsConnect.Text) > 60 Then
            txtWaitGprsConnect.Text = "22"
        End If

        ' Without always-on, NoGprsData under 40 and MaxGprsData under 60 are both set to 60. With
        ' always-on, MaxGprsData above 80 is set to 24.
        If chkGprsAlwaysOn.Checked = False Then
            If Val(txtNoGprsData.Text) < 40 Then
                txtNoGprsData.Text = "60"
            End If
            If Val(txtMaxGprsData.Text) < 60 Then
                txtMaxGprsData.Text = "60"
            End If
        Else
            If Val(txtMaxGprsData.Text) > 80 Then
                txtMaxGprsData.Text = "24"
            End If
        End If

        ' The reset time is converted from minutes to seconds and compared with the raw txtSopGprs
        ' and txtSopLan values. This test only warns; it never returns False, so the write
        ' continues.
        If chkReset.Checked Then
            nRif = Val(txtForReset.Text) * 60
            If nRif <= Val(txtSopGprs.Text) Or nRif <= Val(txtSopLan.Text) Then
                WrWarn("ATTENZIONE" & vbCrLf & _
                       "Il ""Tempo di Mancato Colloquio"" che può provocare il reset del modem è simile o inferiore" & vbCrLf & _
                       "all'intervallo tra trasmissioni periodiche di sopravvivenza. Si suggerisce di aumentare il valore.")
            End If
        End If


        Return True

    End Function

    ''' <summary>
    ''' Gates run in a fixed order, and each failure exits before ParUP is changed. CheckRangeVari
    ''' runs before the connection test, so its corrections stay on the form even when the write is
    ''' deferred.
    ''' </summary>
    Private Sub btnWrite_Click(sender As Object, e As EventArgs) Handles btnWrite.Click

        Dim i As Integer

        If checkTransparent() = False Then Exit Sub

        If ChangeRequest = True Then
            WrWarn("PRIMA DI SCRIVERE I PARAMETRI CAMBIARE IL TIPO" & vbCrLf & _
                   "ED EFFETTUARE UNA NUOVA LETTURA GENERALE!")
            Exit Sub
        End If
        ' A visible confirm button means a PIN change is pending. That change is cancelled and
        ' txtPin is restored from ParUP.Pin while lockCheckBox is held.
        If btnConferma.Visible = True Then
            AnnullaPinObject()
            lockCheckBox = True
            txtPin.Text = ParUP.Pin
            lockCheckBox = False
        End If

        ' The warning label's colour is restored from memocolor here and set to red just before
        ' the write is started.
        lbl_Warning.BackColor = memocolor
        If CheckPreliminary() = False Then Exit Sub
        If readDone = False Then
            WrWarn("ATTENZIONE" & vbCrLf & _
                   "PRIMA DI SCRIVERE NUOVI PARAMETRI OCCORRE ESEGUIRE UNA LETTURA" & vbCrLf & _
                   "COMPLETA DEI PARAMETRI ATTUALMENTE PRESENTI SULLA PERIFERICA")
            Exit Sub
        End If

        lockCheckBox = True

        ' When the modem is disabled, only an explicit Yes continues. Any other answer releases
        ' lockCheckBox, which would otherwise stay raised, and aborts.
        If chkMOTORE.Checked = False Then
            If MsgBox("IL MODEM GSM-GPRS E' COMPLETAMENTE DISABILITATO!" & vbCrLf & vbCrLf & "Confermi la scelta?", MsgBoxStyle.YesNo, "Attenzione") <> MsgBoxResult.Yes Then
                WrWarn("Correggere l'impostazione del MODEM GSM-GPRS.")
                lockCheckBox = False
                Exit Sub
            End If
        End If

        lockCheckBox = False


        WrWarn("")

        If CheckRangeVari() = False Then Exit Sub
        ' When CheckNuovoMicro accepts ParUP, always-on GPRS is forced on. This happens after
        ' CheckRangeVari has already applied its GPRS clamps.
        If CheckNuovoMicro(ParUP) = True Then
            If chkGprsAlwaysOn.Checked = False Then
                chkGprsAlwaysOn.Checked = True
            End If
        End If

        ' If not connected, btnSync_Click is run and nxtStatusIO is set to 15 afterwards. No write
        ' starts on this path, and caseStatusIO is changed only on the connected path.
        If connected = False Then
            btnSync_Click(sender, e)
            nxtStatusIO = 15
            Exit Sub
        End If
        caseStatusIO = 15
        nxtStatusIO = nLabelMix

        i = saveIndexUser
        If ConfermaValoriUscite() = False Then
            WrWarn("Rilevati problemi nell'impostazione dei parametri per le Uscite. Programmazione non eseguita.")
            Exit Sub
        End If

        ' Input values are confirmed only when chkCentrale is unchecked. Output values are always
        ' confirmed.
        If chkCentrale.Checked = False Then
            If ConfermaValoriIngressi() = False Then
                WrWarn("Rilevati problemi nell'impostazione dei parametri per gli Ingressi. Programmazione non eseguita.")
                Exit Sub
            End If
        End If

        If CheckDuplicati() = False Then
            Exit Sub
        End If
        With ParUP
            ' Without chkCentrale, user slot 0 is overwritten with fixed settings: the name LIGHT,
            ' the password from txtPwdUserLight, all three areas, SMS command, and no panic or
            ' master rights.
            If chkCentrale.Checked = False Then
                ParUP.NameUsers(0) = "LIGHT"
                ParUP.UsersPassword(0) = txtPwdUserLight.Text
                .enabUserPanic(0) = False
                .enabPanicRelay(0) = False
                .enabPanicIntSiren(0) = False
                .enabPanicExtSiren(0) = False
                .enabAreaA(0) = True
                .enabAreaB(0) = True
                .enabAreaC(0) = True
                .enabSmsCommand(0) = True
                .enabMaster(0) = False
                ' Only the first 32 inputs are checked here. Those whose function is ARMon or
                ' ARMoff get both filter times set to 0.
                For i = 0 To 31
                    If .InputFunction(i) = enumFunTypeIN.ARMoff Or .InputFunction(i) = enumFunTypeIN.ARMon Then
                        .timFiltraOn(i) = 0
                        .timFiltraOff(i) = 0

                    End If
                Next
                ' The two notify bits are added with Or, so other bits in FlagsNotify are kept.
                ' Nothing in this sub clears them when rbU is unchecked.
                If rbU.Checked = True Then
                    .FlagsNotify = .FlagsNotify Or .mkImpiantoSuUno
                    .FlagsNotify = .FlagsNotify Or .mkPanicoSuDue
                End If
            End If

            If Tipo4G = True Then
                .NumCicliAutoEsclusione = 0
            End If

        End With

        ' User flags are applied for saveIndexUser and SMS flags for cbSmsUserIndex. Both are read
        ' only now, after all checks have passed.
        i = saveIndexUser
        SetFlagUsers(i)
        i = cbSmsUserIndex
        SetSmsFlag(ParUP, i)

        lbl_Warning.BackColor = Color.Red
        ParUP.RadioFaro(2) = 0
        SetDefaultNoAlarmx()

        ' startCase is set to 65535 before the handler is started with 5000. CreateTargetModified
        ' reads and advances startCase.
        ParUP.startCase = 65535
        SetHandlerIO(5000)
    End Sub
    ''' <summary>
    ''' Returns True when no duplicates are found or the user accepts them, and False on refusal or
    ''' on any exception. btnWrite_Click then aborts without a further message.
    ''' </summary>
    Private Function CheckDuplicati() As Boolean

        Dim msg As String
        Dim z1 As Boolean
        Dim z2 As Boolean
        Dim z3 As Boolean
        Dim z4 As Boolean
        Dim z5 As Boolean
        Dim p6 As Boolean
        Dim ip7 As Boolean
        Dim pa7 As Boolean

        z1 = False
        z2 = False
        z3 = False
        z4 = False
        z5 = False
        p6 = False
        ip7 = False
        pa7 = False
        Try
            With ParUP
                Dim myz1 As Integer
                Dim mya1 As Integer
                Dim myz2 As Integer
                Dim myz3 As Integer
                Dim myz4 As Integer
                Dim myz5 As Integer


                ' The six values are read from consecutive entries starting at nLabelZone, in this
                ' order: Area A, Area B, Area C, internal tamper, external tamper and panic.
                myz1 = .mapInputForId3(nLabelZone)
                mya1 = .mapInputForId3(nLabelZone + 1)
                myz2 = .mapInputForId3(nLabelZone + 2)
                myz3 = .mapInputForId3(nLabelZone + 3)
                myz4 = .mapInputForId3(nLabelZone + 4)
                myz5 = .mapInputForId3(nLabelZone + 5)
                ' Entries 0..55 are scanned. A flag is set when any entry equals its nonzero
                ' value, and a value of 0 is never tested.
                For i As Integer = 0 To 55
                    If myz1 > 0 Then
                        If .mapInputForId3(i) = myz1 Then
                            z1 = True
                        End If
                    End If
                    If mya1 > 0 Then
                        If .mapInputForId3(i) = mya1 Then
                            z2 = True
                        End If
                    End If
                    If myz2 > 0 Then
                        If .mapInputForId3(i) = myz2 Then
                            z3 = True
                        End If
                    End If
                    If myz3 > 0 Then
                        If .mapInputForId3(i) = myz3 Then
                            z4 = True
                        End If
                    End If
                    If myz4 > 0 Then
                        If .mapInputForId3(i) = myz4 Then
                            z5 = True
                        End If
                    End If
                    If myz5 > 0 Then
                        If .mapInputForId3(i) = myz5 Then
                            p6 = True
                        End If
                    End If
                    ' Both check boxes are read through GetThreadSafeProperty on every pass. When
                    ' checked, any entry equal to 1 (for chkImpDunia) or 2 (for chkPanicDunia) is
                    ' reported.
                    If GetThreadSafeProperty(chkImpDunia, Function() chkImpDunia.Checked) Then
                        If .mapInputForId3(i) = 1 Then
                            ip7 = True
                        End If
                    End If

                    If GetThreadSafeProperty(chkPanicDunia, Function() chkPanicDunia.Checked) Then
                        If .mapInputForId3(i) = 2 Then
                            pa7 = True
                        End If
                    End If

                Next
                msg = "ATTENZIONE" & vbCrLf & _
                      "ALCUNI INGRESSI LOCALI HANNO COME NUMERO DI TRASMISSIONE VERSO LA CENTRALE OPERATIVA UN " & _
                      " NUMERO UGUALE A QUELLO ASSEGNATO AD UNO O PIU' INGRESSI VIRTUALI" & vbCrLf & vbCrLf

                If z1 = True Then
                    msg = msg & "Stato Area A su Ingresso " & .mapInputForId3(nLabelZone).ToString & vbCrLf
                End If
                If z2 = True Then
                    msg = msg & "Stato Area B su Ingresso " & .mapInputForId3(nLabelZone + 1).ToString & vbCrLf
                End If
                If z3 = True Then
                    msg = msg & "Stato Area C su Ingresso " & .mapInputForId3(nLabelZone + 2).ToString & vbCrLf
                End If
                If z4 = True Then
                    msg = msg & "Tamper Interno su Ingresso " & .mapInputForId3(nLabelZone + 3).ToString & vbCrLf
                End If
                If z5 = True Then
                    msg = msg & "Tamper Esterno su Ingresso " & .mapInputForId3(nLabelZone + 4).ToString & vbCrLf
                End If
                If p6 = True Then
                    msg = msg & "Panico su Ingresso " & .mapInputForId3(nLabelZone + 5).ToString & vbCrLf
                End If
                If ip7 = True Then
                    msg = msg & "Stato Impianto su Ingresso 1" & vbCrLf
                End If
                If pa7 = True Then
                    msg = msg & "Panico su Ingresso 2" & vbCrLf
                End If

                ' Only when at least one flag is set is the prompt shown. Any answer but Yes
                ' returns False.
                If z1 Or z2 Or z3 Or z4 Or z5 Or p6 Or ip7 Or pa7 Then

                    msg = msg & vbCrLf & "Confermi comunque la programmazione?"


                    If MsgBox(msg, MsgBoxStyle.YesNo, "PRESENZA DUPLICATI") <> MsgBoxResult.Yes Then
                        Return False

                    End If
                End If
            End With

            Return True
        Catch ex As Exception
            Return False

        End Try
    End Function
    ''' <summary>
    ''' Resets the input alarm settings in ParUP for 64 inputs, and clears voice phones 0 and 1
    ''' whenever it resets. With Tipo4G the reset always happens without asking. Otherwise it asks
    ''' first, and only when chkCentrale is unchecked.
    ''' </summary>
    Private Sub SetDefaultNoAlarmx()

        Dim allAlarm As Boolean
        allAlarm = False

        If Tipo4G = True Then
            With ParUP
                For i As Integer = 0 To 63
                    .InputAnded(i) = 0
                    .maskAreaA(i) = 1
                    .maskAreaB(i) = 1
                    .maskAreaC(i) = 1
                    ' Each mask is set to 1 and then to 0, so on this path all three masks end at
                    ' 0.
                    .maskAreaA(i) = 0
                    .maskAreaB(i) = 0
                    .maskAreaC(i) = 0
                    ' And Not clears only the supervision, DinDOn and external-siren bits and
                    ' keeps every other flag.
                    .InputFlags(i) = .InputFlags(i) And Not (.mkSupevision Or .mkDinDOn Or .mkGoSirenExt)
                Next

                .UserVoicePhone(0) = ""
                .UserVoicePhone(1) = ""
            End With

        Else
            With ParUP

                ' allAlarm becomes True if any input has an InputAnded above 0, a mask other than
                ' 1, or any of the three flag bits set.
                For i As Integer = 0 To 63
                    If .InputAnded(i) > 0 Then
                        allAlarm = True
                    End If
                    If .maskAreaA(i) <> 1 Then
                        allAlarm = True
                    End If
                    If .maskAreaB(i) <> 1 Then
                        allAlarm = True
                    End If
                    If .maskAreaC(i) <> 1 Then
                        allAlarm = True
                    End If
                    If (.InputFlags(i) And (.mkSupevision Or .mkDinDOn Or .mkGoSirenExt)) > 0 Then
                        allAlarm = True
                    End If
                Next

            End With
            If chkCentrale.Checked = False Then
                If allAlarm Then
                    Dim rr As Integer
                    rr = MsgBox("CI SONO PARAMETRI DI ZONA TIPICI DI UNA CENTRALE DI ALLARME ""HOME"" MA LA VISTA CON OPZIONE ""CENTRALE HOME"" NON E' SETTATA." & vbCrLf & vbCrLf & _
                               "SE LA PERIFERICA NON E' USATA COME CENTRALE HOME QUESTI PARAMETRI VANNO CANCELLATI." & vbCrLf & vbCrLf & _
                               "Cancellare i parametri ""HOME""?", MsgBoxStyle.YesNo, "ATTENZIONE")

                    ' The test passes for Yes and for any result other than No. Only an explicit
                    ' No keeps the parameters.
                    If rr = MsgBoxResult.Yes Or Not (rr = MsgBoxResult.No) Then
                        With ParUP
                            For i As Integer = 0 To 63
                                .InputAnded(i) = 0
                                ' Unlike the Tipo4G path, the masks are reset to 1 here.
                                .maskAreaA(i) = 1
                                .maskAreaB(i) = 1
                                .maskAreaC(i) = 1
                                .InputFlags(i) = .InputFlags(i) And Not (.mkSupevision Or .mkDinDOn Or .mkGoSirenExt)
                            Next

                            .UserVoicePhone(0) = ""
                            .UserVoicePhone(1) = ""
                        End With
                    End If

                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' For each table entry whose nmb equals mypar.startCase, CheckDV is called with the ByRef
    ''' buffers, and the function returns True on success. On failure startCase is increased, and
    ''' the function returns False when it reaches maxTarget. The loop then goes on, so a later
    ''' entry matching the new startCase is tested in the same pass. Example: startCase 10 fails at
    ''' entry 3 and becomes 11, and entry 7 with nmb 11 is tested next. Earlier entries are not
    ''' revisited, and False is also returned when the loop ends.
    ''' </summary>
    Private Function CreateTargetModified(ByRef mypar As MyParam, ByRef stix As Byte, ByRef nit As Byte, ByRef bufValue() As Byte, ByRef lng As Integer) As Boolean

        Dim m As Integer
        Dim Nmb As Integer
        Dim strdeb As String

        m = 0
        strdeb = ""
        For i As Integer = 0 To clsMyTarget.maxProgTarget - 1


            ' strdeb is rebuilt as ASCII from the subject of the entry indexed by ParUP.startCase
            ' on each pass. It is passed ByRef to CheckDV, and the result is copied to the form's
            ' strdeb field.
            strdeb = Encoding.ASCII.GetString(StrId3(ParUP.startCase).subject)


            If StrId3(i).nmb = mypar.startCase Then
                If mypar.startCase = 57 Then
                    m = m
                    Nmb = Nmb
                End If
                Dim dv As Boolean
                dv = CheckDV(StrId3(i).nmb, stix, nit, bufValue, lng, strdeb)
                Me.strdeb = strdeb
                Me.strdeb = Me.strdeb
                If strdeb = "ARMk" Then
                    m = m
                End If
                If dv Then
                    Nmb = StrId3(i).nmb

                    If Nmb = 57 Then
                        m = m
                        Nmb = Nmb
                    End If
                    Return True
                Else
                    mypar.startCase += 1

                    If mypar.startCase = clsMyTarget.maxTarget Then
                        Return False
                    End If
                End If
            End If
        Next
        Return False

    End Function
    ''' <summary>
    ''' Assigns the text directly, with no cross-thread marshalling. Callers must already be on the
    ''' control's thread.
    ''' </summary>
    Private Sub SetTextBoxText(ByVal myobj As System.Windows.Forms.TextBox, ByVal msg As String)
        myobj.Text = msg
    End Sub
End Class
