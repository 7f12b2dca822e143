' Drives part of the device configuration tab: switching between permanent and pay-per-use GPRS,
' showing RS-485 scan results, learning and clearing remote controls, clearing user passwords, and
' loading a parameter set from the database. ParUP holds the parameter set the form edits.
' ParamFromDB replaces it with a database copy, keeping some fields from the snapshot tmpPAR, and
' CopiaParam finishes that merge and redraws the display. The shared flag lockCheckBox stops
' checkbox handlers from reacting to changes made in code. Most UI writes go through
' SetThreadSafeProperty so they can be called from timer and scan callbacks.
Imports System
Imports System.IO
Imports System.IO.Ports

Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Xml.Serialization
Imports rtf2xamlConverter
Imports System.Threading.Thread


Partial Public Class formBase   '--------------------------------------------------------------------  tab CONFIGURAZIONE PERIFERICA
    Inherits System.Windows.Forms.Form
    '============================================================================================ 
#Region "BASE"
#Region "GPRS OPTIONS"
    '-------------------------------------------------------------------------------------------------------------------

    Private Sub chkGprsAlwaysOn_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkGprsAlwaysOn.CheckedChanged
        ' lockCheckBox is set while this handler or others change checkboxes in code, so those
        ' programmatic changes do not rerun this logic.
        If lockCheckBox = True Then Exit Sub
        Dim veriz As Integer = 0
        With ParUP
            If chkGprsAlwaysOn.Checked = True Then
                ' The four data checkboxes are cleared under the lock, so their own handlers do
                ' not react while permanent mode is being set up.
                lockCheckBox = True
                gpbxDati.Enabled = False
                chkData1.Checked = False
                chkData2.Checked = False
                chkData3.Checked = False
                chkData4.Checked = False
                lockCheckBox = False
                txtGprsKeepAlive.Enabled = True       ' keep alive gprs attivo
                ' Val of an empty string is 0, so an empty box also falls under the below-30 test;
                ' either case resets the keep-alive to 180.
                If (txtGprsKeepAlive.Text = "") Or (Val(txtGprsKeepAlive.Text) < 30) Then
                    txtGprsKeepAlive.Text = "180"
                End If
                lblKeep.Enabled = True                ' etichetta keep alive gprs attivo
                lblMaxExchange.Text = "Massima durata connessione permanente [ore]"
                lblDurata.Enabled = False
                txtNoGprsData.Enabled = False
                fWrTextToolTip(txtMaxGprsData, ToolTip1, "4 .. 80")
                ' Values above 32767 in timMaxConnection(1) encode permanent mode. The excess
                ' counts tens of seconds, so 33127 gives (33127-32767)*10 = 3600 s, shown as 1
                ' hour.
                If .timMaxConnection(1) > 32767 Then
                    Dim sec As UInt32 = (.timMaxConnection(1) - 32767) * 10
                    ' Under one hour the stored value is not shown; a 12-hour default goes in both
                    ' boxes instead.
                    If sec >= 3600 Then
                        ' Integer division truncates to whole hours. The raw seconds go into
                        ' txtNoGprsData, even though that box is disabled in this mode.
                        SetThreadSafeProperty(Of String)(txtMaxGprsData, Function() txtMaxGprsData.Text, CUShort(sec \ 3600).ToString)
                        SetThreadSafeProperty(Of String)(txtNoGprsData, Function() txtNoGprsData.Text, sec.ToString)
                    Else
                        SetThreadSafeProperty(Of String)(txtMaxGprsData, Function() txtMaxGprsData.Text, "12")   'ore
                        SetThreadSafeProperty(Of String)(txtNoGprsData, Function() txtNoGprsData.Text, "43200")   '12 ore
                    End If
                Else
                    SetThreadSafeProperty(Of String)(txtMaxGprsData, Function() txtMaxGprsData.Text, "24")   'ore
                    ' 24 * 3600 seconds.
                    veriz = 86400  ' 24 ore
                    SetThreadSafeProperty(Of String)(txtNoGprsData, Function() txtNoGprsData.Text, veriz.ToString)
                End If
            Else          'si passa alla modalità a pagamento
                ' Only when tipomicro contains "SIM900" is keep-alive forced to 0 and disabled in
                ' pay-per-use mode. For other modules the box keeps its state.
                If InStr(1, tipomicro, "SIM900") <> 0 Then
                    txtGprsKeepAlive.Text = "0"
                    txtGprsKeepAlive.Enabled = False
                    lblKeep.Enabled = False
                End If
                lblMaxExchange.Text = "Massima durata di una connessione [sec]"
                lblDurata.Enabled = True
                txtNoGprsData.Enabled = True
                fWrTextToolTip(txtMaxGprsData, ToolTip1, "40 .. 32000")
                ' Values up to 32767 are plain seconds in this mode. A stored permanent-mode value
                ' (above 32767) cannot be shown as seconds, so 180 is used instead.
                If .timMaxConnection(1) < 32768 Then
                    SetThreadSafeProperty(Of String)(txtMaxGprsData, Function() txtMaxGprsData.Text, .timMaxConnection(1).ToString)
                Else
                    SetThreadSafeProperty(Of String)(txtMaxGprsData, Function() txtMaxGprsData.Text, "180")
                End If
                If .timQueue(1) < 32768 Then
                    SetThreadSafeProperty(Of String)(txtNoGprsData, Function() txtNoGprsData.Text, .timQueue(1).ToString)
                Else
                    ' With no usable queue time, the idle time copies the max connection text
                    ' written just above.
                    SetThreadSafeProperty(Of String)(txtNoGprsData, Function() txtNoGprsData.Text, txtMaxGprsData.Text)
                End If

                lockCheckBox = True
                gpbxDati.Enabled = False
                lockCheckBox = False
                ' The data checkboxes are cleared through myClsSafeSet only when RadioFaro(1) is
                ' positive. Otherwise they keep their current state.
                If .RadioFaro(1) > 0 Then
                    myClsSafeSet.SetProperty(Of Boolean)(chkData1, "Checked", False)
                    myClsSafeSet.SetProperty(Of Boolean)(chkData2, "Checked", False)
                    myClsSafeSet.SetProperty(Of Boolean)(chkData3, "Checked", False)
                    myClsSafeSet.SetProperty(Of Boolean)(chkData4, "Checked", False)
                End If
            End If
        End With
    End Sub
#End Region

#Region "WIRELESS BUTTON TO INIT"
    '----------------------------------------------------------------------------------------------------------------
    Private Sub MaskViewButton(ByVal Enab As Boolean)
        btnWireless.Enabled = Enab
        btnClearPwdUser.Enabled = Enab
        btnClearTelecom.Enabled = Enab
    End Sub
    Private Sub txtNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFiltraRete.KeyPress, txtMaxDay.KeyPress, txtMaxiOTz.KeyPress, txtFiltroIOT.KeyPress
        ' Only digits (codes 48-57) and backspace (8) get through. Any other key, including paste
        ' shortcuts typed as characters, is swallowed by marking it handled.
        If (AscW(e.KeyChar) < 48 Or AscW(e.KeyChar) > 57) And AscW(e.KeyChar) <> 8 Then
            e.Handled = True
            Exit Sub
        End If
    End Sub
#End Region

#Region "SCAN TASTIERE ESPANSIONI"
    '-----------------------------------------------------------------------------------------------------------------
    Private Sub btnScan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnScansione.Click, btnScanKeyb.Click


        ' The eight result boxes and the board count are blanked first, so stale results are not
        ' shown while StartScan485 runs.
        txtExp1.Text = ""
        txtExp2.Text = ""
        txtExp3.Text = ""
        txtExp4.Text = ""
        txtExp5.Text = ""
        txtExp6.Text = ""
        txtExp7.Text = ""
        txtExp8.Text = ""
        lblWarnScan.Text = "Invio Comando di scansione linea seriale RS-485" & vbCrLf & "Attendere esito ed eventualmente ripetere la richiesta."

        txtNumeroSchede.Text = ""

        StartScan485()
    End Sub

    ''' <summary>
    ''' TypeInfo must hold at least 12 entries. Slots 0-3 are keypad positions (code 4), and slots
    ''' 8-11 are expansion positions (code 5); slots 4-7 are never read.
    ''' </summary>
    Private Sub refreshListDevice(ByRef TypeInfo() As Byte)
        Dim device(15) As String
        Dim numexp As Integer = 0
        Dim i As Integer
        For i = 0 To 3
            If TypeInfo(i) = 4 Then
                device(i) = "TASTIERA"
            Else
                device(i) = "-"
            End If
        Next i
        For i = 8 To 11
            If TypeInfo(i) = 5 Then
                device(i) = "ESPANSIONE 8 In 8 Out"
                ' Only expansions are counted. Keypads appear in the list but not in numexp, so
                ' two expansions plus one keypad shows "2".
                numexp += 1
            Else
                device(i) = "-"
            End If
        Next i

        SetThreadSafeProperty(Of String)(txtExp1, Function() txtExp1.Text, device(0))
        SetThreadSafeProperty(Of String)(txtExp2, Function() txtExp2.Text, device(1))
        SetThreadSafeProperty(Of String)(txtExp3, Function() txtExp3.Text, device(2))
        SetThreadSafeProperty(Of String)(txtExp4, Function() txtExp4.Text, device(3))
        SetThreadSafeProperty(Of String)(txtExp5, Function() txtExp5.Text, device(8))
        SetThreadSafeProperty(Of String)(txtExp6, Function() txtExp6.Text, device(9))
        SetThreadSafeProperty(Of String)(txtExp7, Function() txtExp7.Text, device(10))
        SetThreadSafeProperty(Of String)(txtExp8, Function() txtExp8.Text, device(11))
        SetThreadSafeProperty(Of String)(txtNumeroSchede, Function() txtNumeroSchede.Text, numexp.ToString)
    End Sub
    ''' <summary>
    ''' typedisplay 0 only shows the in-progress text. Any other value shows completion and
    ''' refreshes the list when a type array is supplied.
    ''' </summary>
    Private Sub DisplayScan(ByVal typedisplay As Integer, Optional ByVal typeinfo() As Byte = Nothing)
        If typedisplay = 0 Then
            ' Scansione -gestione visualizzazione
            SetThreadSafeProperty(Of String)(lblWarnScan, Function() lblWarnScan.Text, "Scansione Linea RS-485 in corso")
        Else
            ' Scansione -gestione visualizzazione
            SetThreadSafeProperty(Of String)(lblWarnScan, Function() lblWarnScan.Text, "Scansione Linea Eseguita")
            If Not IsNothing(typeinfo) Then
                refreshListDevice(typeinfo)
            End If
        End If

    End Sub
#End Region

#Region "DATABASE COD-TIME"
    '------------------------------------------------------------------------------------------------------------------
    Private Sub FormDBActivate(ByVal info As myGlobal.myDB, ByVal nametab As String)
        ' One formHandleDB instance is reused while it is alive. It is rebuilt only if it was
        ' never created or has been disposed.
        If Not (IsNothing(evDB)) Then
            If Not evDB.IsDisposed Then
                evDB.Show()
                evDB.WindowState = FormWindowState.Normal
                evDB.BringToFront()
            Else
                evDB = New formHandleDB("MyGPRS.mdb", nametab, info)
                evDB.WindowState = FormWindowState.Normal
                evDB.StartPosition = FormStartPosition.CenterParent
                evDB.Show()
            End If
        Else
            ' The first creation does not set WindowState or StartPosition, unlike the rebuild
            ' after disposal.
            evDB = New formHandleDB("MyGPRS.mdb", nametab, info)
            evDB.Show()
        End If
    End Sub
#End Region

#Region "APPRENDIMENTO TELECOMANDI"
    '------------------------------------------------------------------------------------

    Private Sub btnTelecLearn_Click(sender As System.Object, e As System.EventArgs) Handles btnTelecLearn.Click
        Dim valstr As String = txtUt.Text
        Dim iret As Integer = 0
        ' The entry must be a whole number from 1 to 32. Empty text gives Val 0 and "3.5" fails
        ' the Int test, so both are rejected.
        If Val(valstr) < 33 And Val(valstr) > 0 And Val(valstr) = Int(Val(valstr)) Then
            iret = 1
            ' Users are zero-based internally, so user 5 becomes globNumber 4. These globals must
            ' be set before StartLearn reads them.
            globNumber = Val(valstr) - 1
            globDeviceLearnCancel = 2
            globTxItem = 1
            globTxix = 0
            StartLearn()
        End If
        If iret = 0 Then

            MsgBox("Numero utente non valido." + vbCrLf + "Selezionare un numero Utente compreso tra 1 e 32.", MsgBoxStyle.OkOnly, "Attenzione")
            txtUt.Text = ""
        End If
    End Sub
    Public Sub StartWaitLearn()
        SetThreadSafeProperty(Of Boolean)(pnlLearn, Function() pnlLearn.Visible, True)
    End Sub


    Private Sub btnStopLearnTelec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopLearnTelec.Click
        ' The label text is saved so TimerWaitLearn_Elapsed can restore it when the wait ends.
        savetext = lblLearnTelec.Text
        lblLearnTelec.Text = "...Attesa rilettura parametri per conferma..."
        lblLearnTelec.TextAlign = ContentAlignment.MiddleCenter
        timwaitinfo = 0
        ' Removing before adding keeps exactly one handler attached, even if the button is pressed
        ' again while waiting.
        RemoveHandler TimerWaitLearn.Elapsed, AddressOf TimerWaitLearn_Elapsed
        TimerWaitLearn.Interval = 100
        TimerWaitLearn.Enabled = True
        AddHandler TimerWaitLearn.Elapsed, AddressOf TimerWaitLearn_Elapsed

        ' The wait counter starts before ReloadParam, so the timeout counts from the reload
        ' request.
        ReloadParam()
    End Sub

    Private Sub TimerWaitLearn_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        Dim timmax As Integer
        ' Each tick adds 1 at the 100 ms interval set by the stop button. 80 ticks take about 8 s,
        ' and with WebSelect the limit becomes 230 ticks, about 23 s.
        timwaitinfo += 1
        timmax = 80     ' 8 secondi
        If WebSelect = True Then
            timmax += 150   ' + 15 secondi
        End If
        If timwaitinfo >= timmax Then
            ' Detaching the handler ends the counting. The timer itself is left enabled.
            RemoveHandler TimerWaitLearn.Elapsed, AddressOf TimerWaitLearn_Elapsed
            SetThreadSafeProperty(Of Boolean)(pnlLearn, Function() pnlLearn.Visible, False)
            SetThreadSafeProperty(Of String)(lblLearnTelec, Function() lblLearnTelec.Text, savetext)
            SetThreadSafeProperty(Of Boolean)(btnStopLearnTelec, Function() btnStopLearnTelec.Enabled, True)
            ' The warning only appears while the counter is below 255. A counter at 255 or more
            ' restores the panel silently.
            If timwaitinfo < 255 Then
                MsgBox("Nessuna conferma di apprendimento!" + vbCrLf + _
                       "Verificare la connessione con la periferica.", MsgBoxStyle.OkOnly, "Attenzione")
            End If
            timwaitinfo = 0
        End If
    End Sub
#End Region

#Region "CLEAR ACCESSI UTENTI RECEIVER TELECOMANDI"
    '-------------------------------------------------------------------------------------
    Private Sub btnClearPwdUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearPwdUser.Click
        ' MsgBox returns 6 for Yes and 7 for No.
        Dim iret As Integer = MsgBox("CON LA PROSSIMA SCRITTURA PARAMETRI" + vbCrLf + _
               "TUTTE LE PASSWORD SARANNO CANCELLATE" + vbCrLf + _
               vbCrLf + "CONFERMI?", MsgBoxStyle.YesNo, "Attenzione")
        ' Every answer other than No clears the 32 stored passwords. The on-screen password box is
        ' cleared whatever the answer.
        If iret = 6 Or Not iret = 7 Then
            Dim iy As Integer
            For iy = 0 To 31
                ParUP.UsersPassword(iy) = ""
            Next iy
        End If
        txtPwdUser.Text = ""
    End Sub
    Private Sub btnClearTelecom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearTelecom.Click

        Dim valstr As String = txtUt.Text
        Dim okletto As Boolean = False
        ' The same 1-32 whole-number check as learning, with the same zero-based globals set
        ' before ClearCode.
        If Val(valstr) > 0 And Val(valstr) < 33 And Val(valstr) = Int(Val(valstr)) Then
            globNumber = Val(valstr) - 1
            globDeviceLearnCancel = 2
            globTxItem = 1
            globTxix = 0
            okletto = True
            ClearCode()
        End If
        If (okletto = False) Then
            MsgBox("Selezionare un numero di Utente" + vbCrLf + "compreso tra 1 e 32", MsgBoxStyle.OkOnly, "Attenzione")
        End If
    End Sub
#End Region

#Region "READ-WRITE DB"
    '-----------------------------------------------------------------
    Private Sub ReadWriteDB(ByVal info As myGlobal.myDB, ByVal table As String)
        FormDBActivate(info, table)
    End Sub

    Private Sub tsmLeggi_Click(sender As System.Object, e As System.EventArgs) Handles tsmLeggiPara.Click
        ' Nothing is opened while a database image is already shown in pnlDB.
        If pnlDB.Visible Then Exit Sub
        ReadWriteDB(myGlobal.myDB.ReadParam, "TabParam")
        ' The handler is removed and then added, so repeated menu clicks do not attach ParamFromDB
        ' more than once.
        RemoveHandler evDB.evParamAvailable, AddressOf ParamFromDB
        AddHandler evDB.evParamAvailable, AddressOf ParamFromDB
    End Sub

    Private Sub ParamFromDB(ByRef myPar As String, ByVal IDdb As String, ByVal COD As String, ByVal TIM As String)
        ' The serializer takes its type from the current ParDB, so ParDB must already hold an
        ' instance.
        Dim reader As XmlSerializer = New XmlSerializer(ParDB.GetType)
        Dim textr As TextReader = New StringReader(myPar)
        ParDB = CType(reader.Deserialize(textr), MyParam)

        WrWarn("")

        lblDB.Text = "P"
        lblArchivio.Text = "CONSULTAZIONE ARCHIVIO PARAMETRI DI PROGRAMMAZIONE"
        lblDataArchivio.Text = TIM
        lblCodeDB.Text = COD
        lblIdentArchivio.Text = IDdb

        If myDEBUG = False Then
            rbCopia.Checked = False
            rbCopia.Visible = True
        End If

        ' tmpPAR keeps the unit's parameters before they are overwritten. CopiaParam later copies
        ' the PIN, wireless zones and version fields back from it.
        tmpPAR = CType(ParUP.Clone, MyParam)

        ' Outside debug, the four battery settings are kept from the unit and everything else
        ' comes from the database. In debug mode the whole set comes from the database.
        If myDEBUG = False Then
            ' se non debug le copia solo 4 batteria
            Dim tmpsogl As Byte = ParUP.sogliaBattSCarica
            Dim tmpmin As Byte = ParUP.sogliaBattMorta
            Dim tmpcicll As Byte = ParUP.CycleTestBatt
            Dim tmpduty As Byte = ParUP.DutyCicleBatt
            ParUP = CType(ParDB.Clone, MyParam)
            ParUP.sogliaBattSCarica = tmpsogl
            ParUP.sogliaBattMorta = tmpmin
            ParUP.CycleTestBatt = tmpcicll
            ParUP.DutyCicleBatt = tmpduty
        Else
            ParUP = CType(ParDB.Clone, MyParam)
        End If
        ' Outside debug with WebSelect, the database image is only shown in pnlDB and CopiaParam
        ' is not run. Every other case merges and redraws at once.
        If myDEBUG = False Then
            If WebSelect = True Then
                pnlDB.Visible = True
                pnlDB.BringToFront()
                DisplayObject(ParUP)
                Exit Sub
            Else
                CopiaParam()
            End If
        Else
            CopiaParam()
        End If
    End Sub

    Private Sub CopiaParam()
        ' Outside debug, the PIN always stays the unit's own.
        If myDEBUG = False Then
            ParUP.Pin = tmpPAR.Pin
        End If
        Dim isload As Boolean = False
        Dim scelta As Integer
        Dim ik As Integer
        ' Mode 5 on any of the 64 zones is what triggers the wireless warning below.
        For ik = 0 To 63
            If ParUP.InputMode(ik) = 5 Then
                isload = True
            End If
        Next ik
        ' Defaults to No, so when no prompt is shown (4G, or no zone in mode 5), wireless zones
        ' are always taken from the unit.
        scelta = vbNo

        If Tipo4G = False Then
            If isload = True Then
                scelta = MsgBox("Le zone possono essere programmate come " + Chr(34) + "wireless" + Chr(34) + " esclusivamente durante la procedura di autoapprendimento dei sensori." + vbCrLf + _
                                "LEGGENDO UNA QUALSIASI IMMAGINE DAL DATABASE PER SCARICARLA SULLA PERIFERICA POTREBBERO CREARSI INCONGRUENZE TRA LE ZONE WIRELESS RISULTANTI NEL DATABASE E QUELLE REALMENTE PROGRAMMATE SULLA PERIFERICA CREANDO PROBLEMI DI GESTIONE." + vbCrLf + vbCrLf + _
                                "Vuoi comunque vedere le zone wireless presenti nel database?", vbYesNo + vbSystemModal, "ATTENZIONE")
            End If
        End If
        ' Only answering Yes keeps the database's wireless zones. Otherwise each zone marked
        ' ParUP.Wireless gets all its fields back from the unit snapshot.
        If scelta = vbNo Then
            For ik = 0 To 63
                If ParUP.InputMode(ik) = ParUP.Wireless Then
                    ParUP.InputMode(ik) = tmpPAR.InputMode(ik)
                    ParUP.InputFunction(ik) = tmpPAR.InputFunction(ik)
                    ParUP.InputFlags(ik) = tmpPAR.InputFlags(ik)
                    ParUP.InputAnded(ik) = tmpPAR.InputAnded(ik)
                    ParUP.ZoneName(ik) = tmpPAR.ZoneName(ik)
                    ParUP.WirelessBattery(ik) = tmpPAR.WirelessBattery(ik)
                    ParUP.ContactId(ik) = tmpPAR.ContactId(ik)
                End If
            Next ik
        End If
        ' When a version label is shown, the version and notes come from the unit rather than from
        ' the stored image.
        If labelVersion.Text <> "" Then
            ParUP.Versione = tmpPAR.Versione
            ParUP.NoteVarie = tmpPAR.NoteVarie
        End If

        ' The display is rebuilt from the merged ParUP only after every field copied back from
        ' tmpPAR is in place.
        SistemaTabDisplay(False)
        DisplayObject(ParUP)
    End Sub

#End Region


#End Region

End Class
