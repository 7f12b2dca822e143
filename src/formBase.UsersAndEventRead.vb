' Keeps the per-user settings in ParUP in step with the user and SMS controls, and starts device
' jobs (firmware upload panel, reset, event log read, time send) from button clicks. User slots
' are edited one at a time: a new selection first writes the controls back into the previous slot
' with SetFlagUsers, then loads the chosen slot with SetChkObjUsers. saveIndexUser holds the slot,
' and 255 means no slot. SMS settings follow the same save-old, load-new order with
' cbSmsUserIndex, SetSmsFlag and SetCheckSmsUser. The device buttons set caseStatusIO and
' nxtStatusIO state codes and then call SetHandlerIO, which takes over the exchange.
Imports System.IO.Ports
Imports System.IO
Imports System.Math
Imports System.Linq.Expressions
Imports System.Runtime.CompilerServices
Imports System.Management
Imports System.Data.SqlClient
Imports Microsoft.Win32

Partial Public Class formBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The name and password go into the current slot at once. SetFlagUsers then reads every
    ''' control into the same slot, so the stored password is replaced by txtPwdUserLight when
    ''' chkCentrale is unchecked.
    ''' </summary>
    Private Sub txtNameUser_Validated(sender As Object, e As System.EventArgs) Handles txtNameUser.Validated
        ParUP.NameUsers(cboNbrUser.SelectedIndex) = txtNameUser.Text
        ParUP.UsersPassword(cboNbrUser.SelectedIndex) = txtPwdUser.Text
        saveIndexUser = cboNbrUser.SelectedIndex
        SetFlagUsers(saveIndexUser)
    End Sub

    Private Sub txtPwdUser_Validated(sender As Object, e As System.EventArgs) Handles txtPwdUser.Validated
        ParUP.NameUsers(cboNbrUser.SelectedIndex) = txtNameUser.Text
        ParUP.UsersPassword(cboNbrUser.SelectedIndex) = txtPwdUser.Text
        saveIndexUser = cboNbrUser.SelectedIndex
        SetFlagUsers(saveIndexUser)
    End Sub

    ''' <summary>
    ''' Slot 0 is forced to the name "LIGHT", with the four panic options off, areas A to C and SMS
    ''' commands on, and master off. A later SetFlagUsers(0) can overwrite these flags with the
    ''' checkbox states.
    ''' </summary>
    Private Sub txtPwdUserLight_Validated(sender As Object, e As System.EventArgs) Handles txtPwdUserLight.Validated
        With ParUP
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
        End With
    End Sub

    ''' <summary>
    ''' The order matters here. The controls still show the old slot, so they must be saved into it
    ''' before the new slot's values replace them.
    ''' </summary>
    Private Sub cboNbrUser_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboNbrUser.SelectionChangeCommitted
        Dim oldIndexUser As Integer
        Dim ix As Integer

        oldIndexUser = saveIndexUser
        ' 255 marks no slot saved yet, and SetFlagUsers returns without writing in that case too.
        If oldIndexUser <> 255 Then
            SetFlagUsers(oldIndexUser)
        End If

        ix = cboNbrUser.SelectedIndex
        saveIndexUser = ix

        ' The controls are refreshed from ParUP only after saveIndexUser already points at the new
        ' slot.
        SetChkObjUsers(ParUP, saveIndexUser)
    End Sub

    ''' <summary>
    ''' Pushes slot i of mypar into the checkboxes and text boxes through the thread-safe setter.
    ''' The light password box always shows slot 0, whatever i is. txtUt shows the slot as 1-based,
    ''' so i = 0 appears as "1".
    ''' </summary>
    Private Sub SetChkObjUsers(ByRef mypar As MyParam, i As Integer)
        With mypar

            SetThreadSafeProperty(chkUser1, Function() chkUser1.Checked, .enabUserPanic(i))
            SetThreadSafeProperty(chkUser2, Function() chkUser2.Checked, .enabPanicRelay(i))
            SetThreadSafeProperty(chkUser3, Function() chkUser3.Checked, .enabPanicIntSiren(i))
            SetThreadSafeProperty(chkUser4, Function() chkUser4.Checked, .enabPanicExtSiren(i))

            SetThreadSafeProperty(chkUser5, Function() chkUser5.Checked, .enabAreaA(i))
            SetThreadSafeProperty(chkUser6, Function() chkUser6.Checked, .enabAreaB(i))
            SetThreadSafeProperty(chkUser7, Function() chkUser7.Checked, .enabAreaC(i))

            SetThreadSafeProperty(chkUser8, Function() chkUser8.Checked, .enabSmsCommand(i))
            SetThreadSafeProperty(chkUser9, Function() chkUser9.Checked, .enabMaster(i))
            SetThreadSafeProperty(txtNameUser, Function() txtNameUser.Text, .NameUsers(i))
            SetThreadSafeProperty(txtPwdUser, Function() txtPwdUser.Text, .UsersPassword(i))
            SetThreadSafeProperty(txtPwdUserLight, Function() txtPwdUserLight.Text, .UsersPassword(0))

        End With

        myClsSafeSet.SetProperty(txtUt, "Text", (i + 1).ToString)
    End Sub

    ''' <summary>
    ''' Every flag is set True first and then cleared when its checkbox is unchecked, so each flag
    ''' ends equal to its checkbox. The result is False only for the 255 sentinel and True after a
    ''' write.
    ''' </summary>
    Private Function SetFlagUsers(i As Integer) As Boolean

        SetFlagUsers = False
        If i = 255 Then Exit Function

        With ParUP
            .enabUserPanic(i) = True
            .enabPanicRelay(i) = True
            .enabPanicIntSiren(i) = True
            .enabPanicExtSiren(i) = True

            .enabAreaA(i) = True
            .enabAreaB(i) = True
            .enabAreaC(i) = True

            .enabSmsCommand(i) = True
            .enabMaster(i) = True

            If Not CBool(InvokeGet(chkUser1, Function(cb As CheckBox) cb.Checked)) Then .enabUserPanic(i) = False
            If Not CBool(InvokeGet(chkUser2, Function(cb As CheckBox) cb.Checked)) Then .enabPanicRelay(i) = False
            If Not CBool(InvokeGet(chkUser3, Function(cb As CheckBox) cb.Checked)) Then .enabPanicIntSiren(i) = False
            If Not CBool(InvokeGet(chkUser4, Function(cb As CheckBox) cb.Checked)) Then .enabPanicExtSiren(i) = False

            If Not CBool(InvokeGet(chkUser5, Function(cb As CheckBox) cb.Checked)) Then .enabAreaA(i) = False
            If Not CBool(InvokeGet(chkUser6, Function(cb As CheckBox) cb.Checked)) Then .enabAreaB(i) = False
            If Not CBool(InvokeGet(chkUser7, Function(cb As CheckBox) cb.Checked)) Then .enabAreaC(i) = False
            ' ..COMANDI e MASTER
            If Not CBool(InvokeGet(chkUser8, Function(cb As CheckBox) cb.Checked)) Then .enabSmsCommand(i) = False
            If Not CBool(InvokeGet(chkUser9, Function(cb As CheckBox) cb.Checked)) Then .enabMaster(i) = False

            ' Checkboxes and text are read through InvokeGet and GetThreadSafeProperty, but
            ' chkCentrale is read directly. Its state picks which password box supplies the slot's
            ' password.
            .NameUsers(i) = GetThreadSafeProperty(txtNameUser, Function() txtNameUser.Text)
            If chkCentrale.Checked = False Then
                .UsersPassword(i) = GetThreadSafeProperty(txtPwdUserLight, Function() txtPwdUserLight.Text)
            Else
                .UsersPassword(i) = GetThreadSafeProperty(txtPwdUser, Function() txtPwdUser.Text)
            End If

            SetFlagUsers = True

        End With

    End Function


    ''' <summary>
    ''' Loads the SMS settings of slot ix into the controls: the phone number and one checkbox per
    ''' notification bit of flagUserSms(ix).
    ''' </summary>
    Private Sub SetCheckSmsUser(ByRef mypar As MyParam, ix As Integer)

        With mypar

            ' Any exception from reading or formatting the phone is ignored here. The phone text
            ' is set again directly at the end of the method.
            Try
                myClsSafeSet.SetProperty(txtPhoneUser, "Text", .UserSmsPhone(ix).ToString)
            Catch ex As Exception
            End Try


            ' All boxes are cleared first so that only bits present in the stored flags end up
            ' checked.
            chkAlarmOn.Checked = False
            chkAlarmOff.Checked = False
            chkSosOn.Checked = False
            chkSosOff.Checked = False

            chkImpOn.Checked = False
            chkImpOff.Checked = False
            chkDiagOn.Checked = False
            chkDiagOff.Checked = False

            chkDiagLineOn.Checked = False
            chkTxCredit.Checked = False

            ' Each mask is ANDed with the slot's flags, and a nonzero result checks the box. For
            ' flags holding mkSendAlarm Or mkSendCredit, only chkAlarmOn and chkTxCredit are
            ' checked.
            If (.flagUserSms(ix) And .mkSendAlarm) > 0 Then chkAlarmOn.Checked = True
            If (.flagUserSms(ix) And .mkSendAlarmOff) > 0 Then chkAlarmOff.Checked = True
            If (.flagUserSms(ix) And .mkSendPanic) > 0 Then chkSosOn.Checked = True
            If (.flagUserSms(ix) And .mkSendPanicOff) > 0 Then chkSosOff.Checked = True
            If (.flagUserSms(ix) And .mkSendSystem) > 0 Then chkImpOn.Checked = True
            If (.flagUserSms(ix) And .mkSendSystemOff) > 0 Then chkImpOff.Checked = True
            If (.flagUserSms(ix) And .mkSendDiagnostic) > 0 Then chkDiagOn.Checked = True
            If (.flagUserSms(ix) And .mkSendDiagnosticOff) > 0 Then chkDiagOff.Checked = True

            If (.flagUserSms(ix) And .mkSendGsmStatus) > 0 Then chkDiagLineOn.Checked = True
            If (.flagUserSms(ix) And .mkSendCredit) > 0 Then chkTxCredit.Checked = True

            txtPhoneUser.Text = .UserSmsPhone(ix)

        End With

    End Sub

    ''' <summary>
    ''' Writes the SMS controls back into slot i. Each pair of lines clears one mask bit and sets it
    ''' again only if its box is checked. Bits not covered by these ten masks keep their stored
    ''' values.
    ''' </summary>
    Private Sub SetSmsFlag(ByRef mypar As MyParam, i As Integer)
        With mypar

            ' Example: if mkSendAlarm is set but chkAlarmOn is unchecked, the AND with Not
            ' mkSendAlarm removes it and nothing puts it back.
            .flagUserSms(i) = .flagUserSms(i) And (Not .mkSendAlarm)
            If chkAlarmOn.Checked = True Then .flagUserSms(i) = .flagUserSms(i) Or .mkSendAlarm

            .flagUserSms(i) = .flagUserSms(i) And (Not .mkSendAlarmOff)
            If chkAlarmOff.Checked = True Then .flagUserSms(i) = .flagUserSms(i) Or .mkSendAlarmOff

            .flagUserSms(i) = .flagUserSms(i) And (Not .mkSendPanic)
            If chkSosOn.Checked = True Then .flagUserSms(i) = .flagUserSms(i) Or .mkSendPanic

            .flagUserSms(i) = .flagUserSms(i) And (Not .mkSendPanicOff)
            If chkSosOff.Checked = True Then .flagUserSms(i) = .flagUserSms(i) Or .mkSendPanicOff

            .flagUserSms(i) = .flagUserSms(i) And (Not .mkSendSystem)
            If chkImpOn.Checked = True Then .flagUserSms(i) = .flagUserSms(i) Or .mkSendSystem

            .flagUserSms(i) = .flagUserSms(i) And (Not .mkSendSystemOff)
            If chkImpOff.Checked = True Then .flagUserSms(i) = .flagUserSms(i) Or .mkSendSystemOff

            .flagUserSms(i) = .flagUserSms(i) And (Not .mkSendDiagnostic)
            If chkDiagOn.Checked = True Then .flagUserSms(i) = .flagUserSms(i) Or .mkSendDiagnostic

            .flagUserSms(i) = .flagUserSms(i) And (Not .mkSendDiagnosticOff)
            If chkDiagOff.Checked = True Then .flagUserSms(i) = .flagUserSms(i) Or .mkSendDiagnosticOff

            .flagUserSms(i) = .flagUserSms(i) And (Not .mkSendCredit)
            If chkTxCredit.Checked = True Then .flagUserSms(i) = .flagUserSms(i) Or .mkSendCredit

            .flagUserSms(i) = .flagUserSms(i) And (Not .mkSendGsmStatus)
            If chkDiagLineOn.Checked = True Then .flagUserSms(i) = .flagUserSms(i) Or .mkSendGsmStatus

            .UserSmsPhone(i) = txtPhoneUser.Text

        End With

    End Sub

    ''' <summary>
    ''' Changes made during startup are ignored. Otherwise the old slot cbSmsUserIndex is saved
    ''' before the new one is shown. The index is updated last, because SetSmsFlag must still target
    ''' the previous slot.
    ''' </summary>
    Private Sub cbUser_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbUser.SelectedIndexChanged
        Dim ix As Integer

        If startup = True Then Exit Sub


        ix = cbUser.SelectedIndex

        SetSmsFlag(ParUP, cbSmsUserIndex)
        SetCheckSmsUser(ParUP, ix)

        cbSmsUserIndex = ix

    End Sub

    Private Sub btnUpLoadFw_Click(sender As Object, e As EventArgs) Handles btnUpLoadFw.Click

        ' The checkTransparent check must pass before the upload panel opens.
        If checkTransparent() = False Then Exit Sub

        Label11.Text = ""
        ' With btnSocket disabled and a local connection, GroupBox4 is enabled only for a forced
        ' upload on a version without "5U" and without Tipo4G. A nonzero InStr position counts as
        ' found.
        If btnSocket.Enabled = False Then
            If connLocal = True Then
                If chkUpLoadForzato.Checked = True Then
                    GroupBox4.Enabled = True
                    If InStr(1, ParUP.Versione, "5U") Or Tipo4G Then GroupBox4.Enabled = False
                Else
                    GroupBox4.Enabled = False
                End If
                chkUpLoadForzato.Enabled = True
                chkSelectON.Checked = False
                chkFwIOT.Checked = False
            Else
                If InStr(1, ParUP.Versione, "5U") Or Tipo4G Then GroupBox4.Enabled = False
            End If
        End If

        ' A normal upload needs a full parameter read (readDone) and a modem type other than
        ' "Generico". The forced upload skips this check.
        If (chkUpLoadForzato.Checked = False) AndAlso (Not readDone Or txtTipoModem.Text = "Generico") Then
            MsgBox("Prima di eseguire il normale upload del firmware occorre aver prima effettuato una lettura completa dei parametri, per identificare il tipo di modem gprs presente sulla scheda e la versione HW." & vbCrLf & vbCrLf & "SOLO PER PERSONALE ESPERTO" & vbCrLf & "Per eseguire un upload di emergenza via USB In modo locale, accertarsi che la porta USB sia presente e spuntare il check ""Modo Locale HW"". In questo caso prestare molta attenzione nella scelta del file In base al tipo di periferica collegata.", vbOKOnly, "Attenzione")
            Exit Sub
        End If

        ' Nothing opens while the pnlDB panel is showing.
        If pnlDB.Visible = True Then Exit Sub

        pnlEvent.Visible = False
        pnlUpLoad.Visible = True
        Panel40.Enabled = False
        pnlTestIoT.Visible = False
        pnlCell.Visible = False

        ' Closing the port, reset and service selection stay disabled while the upload panel is
        ' open.
        btnCloseCom.Enabled = False
        btnReset.Enabled = False
        pnlSelectService.Enabled = False

        pnlUpLoad.Visible = True
        dgrEv.Visible = False
        DataGridView1.Visible = False

        txtFileName.Text = ""
        If chkUpLoadForzato.Checked = True Then
            lblWarnUpLoad.Text = "PROGRAMMAZIONE DI EMERGENZA: LA SCELTA DEL FILE DA TRASFERIRE TRASFERIRE ALLA PERIFERICA E' LIBERA E VA FATTA DA PERSONALE ESPERTO IN GRADO DI IDENTIFICARE LA VERSIONE CORRETTA IN BASE AL TIPO DI HARDWARE COLLEGATO!"
        Else
            lblWarnUpLoad.Text = "SELEZIONARE IL FILE CHE SI VUOLE TRASFERIRE ALLA PERIFERICA"
        End If
        lblSito.Visible = True
        ' Shows the current ixAddRom value in the debug label.
        SetThreadSafeProperty(lblDebug, Function() lblDebug.Text, ixAddRom.ToString & "")
        txtNumBlocco.Text = ""

    End Sub


    ''' <summary>
    ''' Reset stops TimerLife_Elapsed from handling TimerLife, marks sganciamento, and selects I/O
    ''' state 23 before SetHandlerIO(2000) starts the exchange.
    ''' </summary>
    Private Sub btnRESET_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        If CheckPreliminary() = False Then Exit Sub

        RemoveHandler TimerLife.Elapsed, AddressOf Me.TimerLife_Elapsed
        sganciamento = True
        caseStatusIO = 23

        SetHandlerIO(2000)


    End Sub

    Private Sub btnReadEvents_Click(sender As Object, e As EventArgs) Handles btnReadEvents.Click
        Dim tot As Integer

        ' The event panels are switched in before the checks run, so the log panel shows even if a
        ' check fails.
        DataGridView1.Visible = False

        pnlEvent.Visible = True
        pnlUpLoad.Visible = False
        pnlTestIoT.Visible = False
        pnlCell.Visible = False
        Label11.Text = "LOG EVENTI"

        If CheckPreliminary() = False Then Exit Sub
        If checkTransparent() = False Then Exit Sub

        ' When not connected, a sync is started with 38 as the next state, and the read is left to
        ' follow from there.
        If connected = False Then btnSync_Click(sender, e) : nxtStatusIO = 38 : Exit Sub
        caseStatusIO = 38
        nxtStatusIO = 39

        pnlUpLoad.Visible = False

        rbEvents.Checked = True
        ' Clears the event buffer and the block and start counters so a new read starts from
        ' empty.
        ReDim myEv.memoEv(0)
        dgrEv.Visible = True

        myEv.gBlockEvent = 0
        myEv.gStartEvent = 0
        myEv.gTappoEvent = 1              ' DEFINISCE IL NUMERO DELL'ULTIMO EVENTO PRESENTE NEL TAPPO

        ' The last block is 1 by default, 4 with rb600 and 9 with rb1000.
        If rb600.Checked Then myEv.gTappoEvent = 4
        If rb1000.Checked Then myEv.gTappoEvent = 9


        dgrEv.Rows.Clear()
        dgrEv.Columns.Clear()
        IniDgr()

        ' The I/O handler starts before the progress bar is set up.
        SetHandlerIO(4000)

        ' Progress steps: 2 by default, 4 with rb600, 10 with rb1000.
        tot = 2
        If rb600.Checked Then tot = 4
        If rb1000.Checked Then tot = 10

        ProgressBar2.Maximum = tot
        ProgressBar2.Value = 0
        ProgressBar2.Visible = True

    End Sub

    ''' <summary>
    ''' Sending the time uses state 40 as both the current and the next I/O state, then starts the
    ''' handler with 3000.
    ''' </summary>
    Private Sub btnSendTime_Click(sender As Object, e As EventArgs) Handles btnSendTime.Click
        If CheckPreliminary() = False Then Exit Sub
        If checkTransparent() = False Then Exit Sub

        nxtStatusIO = 40
        caseStatusIO = 40

        SetHandlerIO(3000)


    End Sub


End Class
