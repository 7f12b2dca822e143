Imports System.Management
Partial Public Class formBase
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Copies the parameters read from the device into the settings form and adjusts which controls
    ''' are enabled or visible for the device version and modem. Returns True when the fill
    ''' completes; exceptions outside the Try blocks propagate.
    ''' </summary>
    Private Function DisplayObject(ByRef mypar As MyParam) As Boolean
        ' retval starts False, but every path that returns gives True: the marshalled call, the
        ' early 4G exit and the full fill, which sets it just before the input and output fills.
        ' The only other outcome is an exception leaving the method.
        Dim retval As Boolean = False

        ' Calls from other threads are marshalled to the UI thread and wait for it. The caller
        ' always gets True here, whatever the inner call returned.
        If Me.InvokeRequired Then
            ' The delegate points back at this same method, so the call re-enters it on the UI
            ' thread, where InvokeRequired is False and the fill branch runs.
            Dim d As New DisplayDelegate(AddressOf DisplayObject)

            ' Control.Invoke blocks the calling thread until the UI thread has run the delegate,
            ' and an exception thrown there is rethrown to this caller. The Boolean the inner call
            ' returns is discarded.
            Me.Invoke(d, New Object() {mypar})
            Return True
        Else

            ' Past the InvokeRequired check this code is on the UI thread, so each Control.Invoke
            ' below runs its delegate inline. The lock on the form makes any other code locking
            ' the form wait for the whole fill.
            SyncLock Me
                ' permanentSeconds is written only in permanent-connection mode, and only when
                ' timMaxConnection(1) is above 32767.
                Dim permanentSeconds As UInt32
                ' Every read and write below goes through myMyParam. The original mypar is used
                ' again only for the combo-change event, the SMS user call and the hand-off to the
                ' other open forms.
                Dim myMyParam As MyParam = mypar

                ' The 2G/4G choice is made only at startup. If the tool is already in 4G mode and
                ' the version lacks "5U", the tab control is hidden and the method returns True
                ' without filling any field. pnlSERVER is shown only when foundcmd is False.
                If startup Then
                    ' InStr returns 0 when the text is absent, and also when Versione is Nothing.
                    ' Any other position counts as True.
                    If InStr(1, myMyParam.Versione, "5U") Then
                        ' tipomicro is the suffix appended to the version label near the end. The
                        ' modem detection further down can overwrite it.
                        tipomicro = " - A7670"
                        Tipo2G = False
                        Tipo4G = True
                    Else
                        ' Tipo4G here is the value held before this fill, so the early exit
                        ' depends on state left by earlier code and not on this device's data.
                        If Tipo4G Then
                            If foundcmd = False Then
                                pnlSERVER.Visible = True
                            End If
                            ' Hiding the tab control and sending it to the back keeps every
                            ' settings tab out of reach while the server panel may be showing.
                            TabControl1.Visible = False
                            TabControl1.SendToBack()
                            Return True
                        End If
                        ' These two flags later decide whether the full 2G field set is filled or
                        ' only the reduced 4G set.
                        Tipo2G = True
                        Tipo4G = False
                    End If
                End If

                ' TelefoniCentrale, fTxSms and fTxDati must each hold at least four entries.
                txtCMMd.Text = myMyParam.waitCMMd.ToString
                ' On the UI thread these text and checkbox properties are set directly, with none
                ' of the marshalling helpers used further down.
                txtPhone1.Text = myMyParam.TelefoniCentrale(0)
                txtPhone2.Text = myMyParam.TelefoniCentrale(1)
                txtPhone3.Text = myMyParam.TelefoniCentrale(2)
                txtPhone4.Text = myMyParam.TelefoniCentrale(3)
                chkSms1.Checked = myMyParam.fTxSms(0)
                chkSms2.Checked = myMyParam.fTxSms(1)
                chkSms3.Checked = myMyParam.fTxSms(2)
                chkSms4.Checked = myMyParam.fTxSms(3)
                chkData1.Checked = myMyParam.fTxDati(0)
                chkData2.Checked = myMyParam.fTxDati(1)
                chkData3.Checked = myMyParam.fTxDati(2)
                chkData4.Checked = myMyParam.fTxDati(3)
                ' CodicePeriferica and timWaitResponce are shown as their plain ToString text,
                ' with no scaling.
                txtCodice.Text = myMyParam.CodicePeriferica.ToString
                txtWaitGsmResponse.Text = myMyParam.timWaitResponce.ToString
                ' timWaitRetry is shown multiplied by 100, so 5 gives "500".
                myClsSafeSet.SetProperty(txtRPTO, "Text", CStr(myMyParam.timWaitRetry * 100))
                ' txtMaxLanData is overwritten with "0" further down whenever RadioFaro(0) is
                ' above 0.
                myClsSafeSet.SetProperty(txtMaxLanData, "Text", myMyParam.timMaxConnection(0).ToString)
                'Lan fission
                chkGprsAlwaysOn.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkGprsAlwaysOn, False})

                ' When the Perseo bit is set and RadioFaro(1) is 0, both RadioFaro entries are
                ' written back as 40 on the parameter object. The checks at 70 and 535 and the
                ' keep-alive text at 492/534 then see 40, not 0.
                If (myMyParam.SelectVector And myMyParam.mkProtoPerseo) > 0 Then
                    SetThreadSafeProperty(pnlStartx, Function() pnlStartx.Visible, False)
                    ' Only a zero RadioFaro(1) is replaced. A Perseo device whose RadioFaro(1) is
                    ' 60 keeps 60, and its RadioFaro(0) is left exactly as read.
                    If myMyParam.RadioFaro(1) = 0 Then
                        myMyParam.RadioFaro(0) = 40
                        myMyParam.RadioFaro(1) = 40
                    End If
                End If

                ' RadioFaro(1) > 0 selects permanent-connection mode. The data checkboxes are
                ' cleared, always-on is checked, the keep-alive is taken from RadioFaro(1), and
                ' the label and tooltip switch to hours.
                If myMyParam.RadioFaro(1) > 0 Then
                    ' lockCheckBox stays True for the whole permanent-mode block and is cleared
                    ' once both branches rejoin.
                    lockCheckBox = True
                    ' In permanent mode the GSM and data group boxes are both disabled, and the
                    ' four data checkboxes are unchecked to match.
                    gpbxGsm.Invoke(New dGpBx(AddressOf fdGpBx), New Object() {gpbxGsm, False})
                    gpbxDati.Invoke(New dGpBx(AddressOf fdGpBx), New Object() {gpbxDati, False})
                    chkData1.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkData1, False})
                    chkData2.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkData2, False})
                    chkData3.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkData3, False})
                    chkData4.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkData4, False})
                    ' Always-on was cleared just before the Perseo test. This re-checks it for
                    ' permanent mode, and the Perseo block further down checks it as well.
                    chkGprsAlwaysOn.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkGprsAlwaysOn, (True)})
                    ' The keep-alive box and its label are enabled, while the no-data box and the
                    ' duration label are disabled. In this mode the no-data value comes from the
                    ' encoded duration below.
                    SetThreadSafeProperty(txtGprsKeepAlive, Function() txtGprsKeepAlive.Enabled, True)
                    myClsSafeSet.SetProperty(txtGprsKeepAlive, "Text", myMyParam.RadioFaro(1).ToString)
                    SetThreadSafeProperty(lblKeep, Function() lblKeep.Enabled, True)
                    SetThreadSafeProperty(txtNoGprsData, Function() txtNoGprsData.Enabled, False)
                    SetThreadSafeProperty(lblDurata, Function() lblDurata.Enabled, False)
                    SetThreadSafeProperty(lblMaxExchange, Function() lblMaxExchange.Text, "Massima durata connessione permanente [ore]")
                    ' The tooltip follows the label: 4..80 hours here, and 40..32000 seconds in
                    ' the other mode.
                    fWrTextToolTip(txtMaxGprsData, ToolTip1, "4 .. 80")
                    'fine lan
                    Dim NoGprsDataSeconds As Integer = 0
                    ' Values above 32767 carry the permanent-connection duration, with the excess
                    ' counted in tens of seconds. For example, 41407 gives (41407 - 32767) * 10 =
                    ' 86400 s, so the max box shows 86400 \ 3600 = 24 and the no-data box shows
                    ' 86400. Below 3600 s, for example 32800 giving 330, both boxes fall back to
                    ' 12 hours ("12" and 43200).
                    If myMyParam.timMaxConnection(1) > 32767 Then
                        permanentSeconds = (myMyParam.timMaxConnection(1) - 32767) * 10
                        If permanentSeconds >= 3600 Then
                            ' Integer division drops the remainder. For example, 90000 s shows as
                            ' 25 hours while the no-data box keeps the full 90000.
                            SetThreadSafeProperty(txtMaxGprsData, Function() txtMaxGprsData.Text, CType(permanentSeconds \ 3600, UInt16).ToString)
                            SetThreadSafeProperty(txtNoGprsData, Function() txtNoGprsData.Text, permanentSeconds.ToString)
                        Else
                            SetThreadSafeProperty(txtMaxGprsData, Function() txtMaxGprsData.Text, "12")
                            SetThreadSafeProperty(txtNoGprsData, Function() txtNoGprsData.Text, "43200")
                        End If
                    Else
                        ' At 32767 or below there is no encoded duration in permanent mode, so 24
                        ' hours is shown, which is 3600 * 24 = 86400 s in the no-data box.
                        SetThreadSafeProperty(txtMaxGprsData, Function() txtMaxGprsData.Text, "24")
                        ' NoGprsDataSeconds is used only for this 24-hour default.
                        NoGprsDataSeconds = 3600 * 24
                        SetThreadSafeProperty(txtNoGprsData, Function() txtNoGprsData.Text, NoGprsDataSeconds.ToString)
                    End If
                Else
                    ' This branch re-enables the label, the duration label and the no-data box
                    ' that the permanent branch disables. A fill that follows a permanent-mode
                    ' fill therefore does not leave them off.
                    SetThreadSafeProperty(lblMaxExchange, Function() lblMaxExchange.Text, "Massima durata di una connessione [sec]")
                    SetThreadSafeProperty(lblDurata, Function() lblDurata.Enabled, True)
                    SetThreadSafeProperty(txtNoGprsData, Function() txtNoGprsData.Enabled, True)
                    fWrTextToolTip(txtMaxGprsData, ToolTip1, "40 .. 32000")
                    ' Values of 32768 and up carry the permanent-mode encoding, so non-permanent
                    ' mode shows "24" instead.
                    If myMyParam.timMaxConnection(1) < 32768 Then
                        ' Example: 300 is shown as "300". 40000 is at or above 32768, so the else
                        ' branch shows "24".
                        SetThreadSafeProperty(txtMaxGprsData, Function() txtMaxGprsData.Text, myMyParam.timMaxConnection(1).ToString)
                    Else
                        SetThreadSafeProperty(txtMaxGprsData, Function() txtMaxGprsData.Text, "24")
                    End If
                    ' timQueue(1) uses the same 32768 limit. At or above it, the no-data box
                    ' copies whatever text was just put in txtMaxGprsData, so the two boxes match.
                    If myMyParam.timQueue(1) < 32768 Then
                        SetThreadSafeProperty(txtNoGprsData, Function() txtNoGprsData.Text, myMyParam.timQueue(1).ToString)
                    Else
                        ' This depends on the max box being written first. If the two blocks were
                        ' swapped, the no-data box would copy the previous fill's text.
                        SetThreadSafeProperty(txtNoGprsData, Function() txtNoGprsData.Text, txtMaxGprsData.Text)
                    End If
                End If
                ' This clears the flag set at the start of permanent mode. The non-permanent path
                ' never sets it, so there it only makes sure the flag is False.
                lockCheckBox = False
                'Lan fission
                myClsSafeSet.SetProperty(txtMaxGsmData, "Text", myMyParam.timMaxConnection(2).ToString)
                ' The four timSurviveDevice entries go in order to the LAN, GPRS, GSM and SMS
                ' boxes. Only the GSM one is scaled.
                myClsSafeSet.SetProperty(txtSopLan, "Text", myMyParam.timSurviveDevice(0).ToString)
                myClsSafeSet.SetProperty(txtSopGprs, "Text", myMyParam.timSurviveDevice(1).ToString)
                ' Integer division by 60 shows the GSM entry in minutes: 300 gives "5" and 90
                ' gives "1".
                myClsSafeSet.SetProperty(txtSopGsm, "Text", ((myMyParam.timSurviveDevice(2)) \ 60).ToString)
                myClsSafeSet.SetProperty(txtSopSms, "Text", myMyParam.timSurviveDevice(3).ToString)
                ' NumeroRetryDial and timIntervalDial are shown unscaled through CStr.
                myClsSafeSet.SetProperty(txtRetryGsm, "Text", CStr(myMyParam.NumeroRetryDial))
                myClsSafeSet.SetProperty(txtWaitToRetry, "Text", CStr(myMyParam.timIntervalDial))
                ' timSurviveRing is also divided by 60, so 150 gives "2" and anything below 60
                ' gives "0".
                myClsSafeSet.SetProperty(txtSopRing, "Text", ((myMyParam.timSurviveRing) \ 60).ToString)

                ' Each flag checkbox is cleared first and then checked only when its bit is set in
                ' the mask.
                chkMaskTamper.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkMaskTamper, False})
                ' The tamper mask checkbox follows its bit in FlagsNotify. A masked result of 0
                ' leaves it cleared.
                If (myMyParam.FlagsNotify And myMyParam.mkTamper) > 0 Then chkMaskTamper.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkMaskTamper, True})

                ' chkMaskTamper is disabled by default. Only the Perseo branch enables it, so
                ' under other protocols it shows the device bit but cannot be edited.
                Dim onoff As Boolean = False
                myClsSafeSet.SetProperty(chkMaskTamper, "Enabled", onoff)

                If (myMyParam.SelectVector And myMyParam.mkProtoPerseo) > 0 Then
                    onoff = True
                    myClsSafeSet.SetProperty(chkMaskTamper, "Enabled", onoff)
                    ' Exactly one of the two destination group boxes ends enabled, chosen by the
                    ' Perseo bit in SelectVector.
                    SetThreadSafeProperty(gpbxToDunia, Function() gpbxToDunia.Enabled, False)
                    SetThreadSafeProperty(gpbxToPerseo, Function() gpbxToPerseo.Enabled, True)
                Else
                    SetThreadSafeProperty(gpbxToDunia, Function() gpbxToDunia.Enabled, True)
                    SetThreadSafeProperty(gpbxToPerseo, Function() gpbxToPerseo.Enabled, False)
                End If

                ' The checked state is read through GetThreadSafeProperty. chkTxOnOff2's Visible
                ' is set again further down from the same checkbox, which also covers the
                ' unchecked case.
                If GetThreadSafeProperty(chkCentrale, Function() chkCentrale.Checked) Then
                    SetThreadSafeProperty(chkTxOnOff2, Function() chkTxOnOff2.Visible, False)
                End If
                ' Same clear-then-set pattern as the tamper mask, driven by the reset-notification
                ' bit.
                chkSendReset.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkSendReset, False})
                'Lan fission
                If (myMyParam.FlagsNotify And myMyParam.mkNotifReset) > 0 Then chkSendReset.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkSendReset, True})
                'fine lan
                Try
                    'Lan fission
                    chkTx16Ingressi.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkTx16Ingressi, False})
                    ' Any exception while setting chkTx16Ingressi is caught and ignored, so the
                    ' rest of the fill still runs.
                    If (myMyParam.FlagsNotify And myMyParam.mkSedici) > 0 Then chkTx16Ingressi.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkTx16Ingressi, True})
                    'fine lan
                Catch ex As Exception
                End Try
                'Lan fission
                chkSendBatt.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkSendBatt, False})
                ' The battery, mains, fault, stop-transmission, test and address-book checkboxes
                ' below all use the same clear-then-set pattern, each with its own FlagsNotify
                ' bit.
                If (myMyParam.FlagsNotify And myMyParam.mkNotifBattPerifScar) > 0 Then chkSendBatt.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkSendBatt, True})
                'fine lan
                chkSendRete.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkSendRete, False})
                If (myMyParam.FlagsNotify And myMyParam.mkNotifMancanzaRete) > 0 Then chkSendRete.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkSendRete, True})

                chkTxFault.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkTxFault, False})
                If (myMyParam.FlagsNotify And myMyParam.mkNotifAvaria) > 0 Then chkTxFault.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkTxFault, True})
                chkStopTx.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkStopTx, False})
                If (myMyParam.FlagsNotify And myMyParam.mkNotifStopTx) > 0 Then chkStopTx.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkStopTx, True})
                chkTest.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkTest, False})
                'Lan fission
                If (myMyParam.FlagsNotify And myMyParam.mkSetStatusTest) > 0 Then chkTest.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkTest, True})
                'fine lan
                chkOnlyFromRubrica.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkOnlyFromRubrica, False})
                If (myMyParam.FlagsNotify And myMyParam.mkCallOnlyFrom) > 0 Then chkOnlyFromRubrica.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkOnlyFromRubrica, True})
                ' Only the expansion checkbox matching CentraleDiAllarme is touched, and the other
                ' keeps its previous state. Any exception here is swallowed.
                Try
                    If CentraleDiAllarme Then
                        chkNOExp2.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkNOExp2, False})
                        If (myMyParam.FlagsNotify And myMyParam.mkNOEspansione) > 0 Then chkNOExp2.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkNOExp2, True})
                    Else
                        chkNOExp1.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkNOExp1, False})
                        If (myMyParam.FlagsNotify And myMyParam.mkNOEspansione) > 0 Then chkNOExp1.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkNOExp1, True})
                    End If
                Catch ex As Exception
                End Try
                'Lan fission
                myClsSafeSet.SetProperty(txtFiltraRete, "Text", (myMyParam.timFiltraRete \ 60).ToString)
                ' timFiltraRete, set just above, is shown in minutes, so 600 gives "10" and 59
                ' gives "0". The two battery thresholds are shown unscaled.
                myClsSafeSet.SetProperty(txtBattScar, "Text", myMyParam.sogliaBattSCarica.ToString)
                myClsSafeSet.SetProperty(txtBattDead, "Text", myMyParam.sogliaBattMorta.ToString)

                ' Each combo takes its SelectedIndex from a fixed position of mapInputForId3, and
                ' the first uses the nLabelZone field as that position. Each stored value must be
                ' a valid index for its combo or -1, since ComboBox rejects other indexes with an
                ' exception.
                SetThreadSafeProperty(cmbImpPerseo, Function() cmbImpPerseo.SelectedIndex, myMyParam.mapInputForId3(nLabelZone))
                SetThreadSafeProperty(cmbPanicPerseo, Function() cmbPanicPerseo.SelectedIndex, myMyParam.mapInputForId3(69))
                SetThreadSafeProperty(cmbTampintPerseo, Function() cmbTampintPerseo.SelectedIndex, myMyParam.mapInputForId3(67))
                SetThreadSafeProperty(cmbTampextPerseo, Function() cmbTampextPerseo.SelectedIndex, myMyParam.mapInputForId3(68))

                'SR 2*
                'SR 2*
                myClsSafeSet.SetProperty(txtForReset, "Text", myMyParam.timOffGsm.ToString)

                ' lockCheckBox is held True while the PIN text is written and cleared right after.
                lockCheckBox = True
                ' A missing PIN is shown as an empty box.
                If Not IsNothing(myMyParam.Pin) Then
                    ' Pin is converted with ToString only when it is not Nothing, so a missing PIN
                    ' never raises an exception here.
                    myClsSafeSet.SetProperty(txtPin, "Text", myMyParam.Pin.ToString)
                Else
                    myClsSafeSet.SetProperty(txtPin, "Text", "")
                End If

                lockCheckBox = False

                ' BeginInvoke only queues these writes. They are applied once the UI thread
                ' returns to its message loop, after this fill has finished, unlike the
                ' synchronous sets around them.
                txtApn.BeginInvoke(New dWrite(AddressOf sdWrite), New Object() {txtApn, myMyParam.AccessPoint})
                ' Like the APN call above, these argument values are taken from myMyParam when the
                ' call is queued, even though the text write itself happens later.
                txtUserName.BeginInvoke(New dWrite(AddressOf sdWrite), New Object() {txtUserName, myMyParam.UserNameRete})
                txtPassword.BeginInvoke(New dWrite(AddressOf sdWrite), New Object() {txtPassword, myMyParam.PasswordRete})

                ' Two server address and port pairs, indexes 0 and 1, are shown through ToString.
                myClsSafeSet.SetProperty(txtIpServer1, "Text", myMyParam.IpServer(0).ToString)
                myClsSafeSet.SetProperty(txtIpServer2, "Text", myMyParam.IpServer(1).ToString)
                myClsSafeSet.SetProperty(txtRemPort1, "Text", myMyParam.PortServer(0).ToString)
                myClsSafeSet.SetProperty(txtRemPort2, "Text", myMyParam.PortServer(1).ToString)

                ' chkModem is always checked, whatever the device reported.
                chkModem.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkModem, True})

                'Lan fission
                myClsSafeSet.SetProperty(txtSmsToServer, "Text", myMyParam.maxSmsToServer.ToString)
                ' maxSmsToServer and windowSmsToServer are shown unscaled.
                myClsSafeSet.SetProperty(txtWinSmsServer, "Text", myMyParam.windowSmsToServer.ToString)

                ' timQueue(0) and timQueue(2) fill the LAN and GSM no-data boxes. The LAN one is
                ' forced to "0" further down when RadioFaro(0) is above 0.
                myClsSafeSet.SetProperty(txtNoLanData, "Text", myMyParam.timQueue(0).ToString)
                myClsSafeSet.SetProperty(txtNoGsmData, "Text", myMyParam.timQueue(2).ToString)
                myClsSafeSet.SetProperty(txtDutyRicar, "Text", myMyParam.DutyCicleBatt.ToString)
                ' The label gets the bare version now. The modem suffix is appended near the end,
                ' once detection has run.
                myClsSafeSet.SetProperty(labelVersion, "Text", myMyParam.Versione.ToString)
                Dim vers As String = ""

                ' In Visual Basic a string compared with Nothing counts as equal to the empty
                ' string, so this skips an empty version and leaves vers as "".
                If myMyParam.Versione.ToString <> Nothing Then
                    vers = myMyParam.Versione.ToString
                    ' Texts longer than three characters are cut to the two characters starting at
                    ' index 2: "AB12CD" gives "12", which Val turns into 12. Shorter texts are
                    ' kept whole, and Val of text with no leading digits is 0.
                    If vers.Length > 3 Then vers = vers.Substring(2, 2)
                End If

                ' The IoT controls start disabled and are re-enabled only by the version rules
                ' below or by myDEBUG.
                myClsSafeSet.SetProperty(gbiOT, "Enabled", (False))
                ' Both IoT controls start disabled, and only the one expansion checkbox matching
                ' CentraleDiAllarme is disabled below.
                myClsSafeSet.SetProperty(txtAccountIOT, "Enabled", (False))
                Try
                    If CentraleDiAllarme Then
                        myClsSafeSet.SetProperty(chkNOExp2, "Enabled", (False))
                    Else
                        myClsSafeSet.SetProperty(chkNOExp1, "Enabled", (False))
                    End If
                Catch ex As Exception
                End Try
                ' Or here combines the InStr positions bitwise, so the result is non-zero when any
                ' of the 2U..5U tags is present.
                If (InStr(1, myMyParam.Versione, "2U") Or InStr(1, myMyParam.Versione, "3U") Or InStr(1, myMyParam.Versione, "4U") Or InStr(1, myMyParam.Versione, "5U")) Then
                    ' In the U families the four data checkboxes and the address-book-only box are
                    ' disabled and cleared. chkRiserva is hidden until a version rule below shows
                    ' it again.
                    myClsSafeSet.SetProperty(chkData1, "Enabled", False)
                    myClsSafeSet.SetProperty(chkData2, "Enabled", False)
                    myClsSafeSet.SetProperty(chkData3, "Enabled", False)
                    myClsSafeSet.SetProperty(chkData4, "Enabled", False)
                    myClsSafeSet.SetProperty(chkOnlyFromRubrica, "Enabled", False)
                    myClsSafeSet.SetProperty(chkRiserva, "Visible", False)
                    ' Each call is marshalled through chkData1, but the checkbox passed to
                    ' fdChkChk is the first element of the argument array. So chkData2 to chkData4
                    ' and chkOnlyFromRubrica are the ones changed by the later calls.
                    chkData1.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkData1, False})
                    chkData1.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkData2, False})
                    chkData1.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkData3, False})
                    chkData1.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkData4, False})
                    chkData1.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkOnlyFromRubrica, False})
                    ' This test reads ParUP.Versione, not the passed parameters.
                    If InStr(1, ParUP.Versione, "2U") <> 0 Then
                        ' tipomicro still holds its value from startup or an earlier fill, because
                        ' modem detection runs later in this method.
                        If tipomicro <> " - SIM900" Then
                            myClsSafeSet.SetProperty(btnCellScan, "Enabled", True)
                        End If
                    End If
                    ' FlagSmsEstesi is reset and then derived again from the version. For example,
                    ' vers "06" gives Val 6, which is above 5, so the flag turns on, while "05"
                    ' leaves it False.
                    FlagSmsEstesi = False
                    ' In the U families, extended SMS needs vers above 5; 4U/5U turn it on below
                    ' regardless.
                    If Val(vers) > 5 Then
                        FlagSmsEstesi = True
                        myClsSafeSet.SetProperty(chkRiserva, "Visible", True)
                    End If
                    ' 4U or 5U enables the IoT group, the account box, the IoT check and the cell
                    ' scan, and shows chkRiserva, whatever the vers number.
                    If (InStr(1, myMyParam.Versione, "4U") Or InStr(1, myMyParam.Versione, "5U")) Then
                        FlagSmsEstesi = True
                        myClsSafeSet.SetProperty(gbiOT, "Enabled", (True))
                        myClsSafeSet.SetProperty(txtAccountIOT, "Enabled", (True))
                        myClsSafeSet.SetProperty(btnCheckIoT, "Enabled", (True))
                        myClsSafeSet.SetProperty(btnCellScan, "Enabled", (True))
                        myClsSafeSet.SetProperty(chkRiserva, "Visible", True)
                        ' When the "none" option is enabled for an alarm panel, lblRelease1 is
                        ' blanked so the unavailable-option note is removed.
                        If CentraleDiAllarme Then
                            myClsSafeSet.SetProperty(chkNOExp2, "Enabled", (True))
                            myClsSafeSet.SetProperty(lblRelease1, "Text", "")
                        Else
                            myClsSafeSet.SetProperty(chkNOExp1, "Enabled", (True))
                        End If
                    Else
                        ' Outside 4U/5U the IoT account text is blanked and txtSopSms is set to
                        ' "0", replacing the timSurviveDevice(3) value written earlier.
                        myClsSafeSet.SetProperty(txtAccountIOT, "Text", "")
                        myClsSafeSet.SetProperty(txtSopSms, "Text", "0")
                        ' Code_ITid is zeroed on myMyParam, so the hex account text written near
                        ' the end becomes "0000".
                        myMyParam.Code_ITid = 0
                        ' In the 2U/3U family, the "none" expansion option needs vers 5 or more.
                        ' The 1U branch below needs 10 or more.
                        If Val(vers) >= 5 Then
                            ' Example: vers "07" gives 7, which enables the "none" option. "04"
                            ' disables it, and on an alarm panel lblRelease1 shows the unavailable
                            ' note.
                            If CentraleDiAllarme Then
                                myClsSafeSet.SetProperty(chkNOExp2, "Enabled", (True))
                                myClsSafeSet.SetProperty(lblRelease1, "Text", "")
                            Else
                                myClsSafeSet.SetProperty(chkNOExp1, "Enabled", (True))
                            End If
                        Else
                            If CentraleDiAllarme Then
                                myClsSafeSet.SetProperty(chkNOExp2, "Enabled", (False))
                                myClsSafeSet.SetProperty(lblRelease1, "Text", "[Opzione ""NESSUNO"" non disponibile]")
                            Else
                                myClsSafeSet.SetProperty(chkNOExp1, "Enabled", (False))
                            End If
                        End If
                    End If
                Else
                    ' A version with no U tag at all, including an empty one, skips this block.
                    ' For such a version these controls are left as they were, except for the two
                    ' buttons disabled below.
                    If InStr(1, myMyParam.Versione, "1U") Then
                        myClsSafeSet.SetProperty(txtAccountIOT, "Text", "")
                        myClsSafeSet.SetProperty(txtSopSms, "Text", "0")
                        myMyParam.Code_ITid = 0
                        ' The 1U branch re-enables the data controls that the 2U..5U branch
                        ' disables, so a fill that follows a U-family device restores them.
                        myClsSafeSet.SetProperty(chkData1, "Enabled", True)
                        myClsSafeSet.SetProperty(chkData2, "Enabled", True)
                        myClsSafeSet.SetProperty(chkData3, "Enabled", True)
                        myClsSafeSet.SetProperty(chkData4, "Enabled", True)
                        myClsSafeSet.SetProperty(chkOnlyFromRubrica, "Enabled", True)
                        myClsSafeSet.SetProperty(gpbxDati, "Enabled", True)
                        'SR 2*
                        myClsSafeSet.SetProperty(chkRiserva, "Visible", False)
                        'Lan fission
                        If myMyParam.RadioFaro(1) > 0 Then
                            ' Permanent mode disables the group boxes and clears the data boxes
                            ' again, because the enabling just above would otherwise undo what the
                            ' permanent-mode block set.
                            gpbxGsm.Invoke(New dGpBx(AddressOf fdGpBx), New Object() {gpbxGsm, False})
                            gpbxDati.Invoke(New dGpBx(AddressOf fdGpBx), New Object() {gpbxDati, False})
                            myClsSafeSet.SetProperty(chkData1, "Checked", False)
                            myClsSafeSet.SetProperty(chkData2, "Checked", False)
                            myClsSafeSet.SetProperty(chkData3, "Checked", False)
                            myClsSafeSet.SetProperty(chkData4, "Checked", False)
                        End If
                        'FINE lan
                        FlagSmsEstesi = False
                        ' The 1U threshold is higher: vers "10" turns extended SMS on and enables
                        ' the "none" option, while "09" leaves both off.
                        If Val(vers) >= 10 Then
                            FlagSmsEstesi = True
                            myClsSafeSet.SetProperty(chkRiserva, "Visible", True)
                            If CentraleDiAllarme Then
                                myClsSafeSet.SetProperty(chkNOExp2, "Enabled", (True))
                                myClsSafeSet.SetProperty(lblRelease1, "Text", "")
                            Else
                                myClsSafeSet.SetProperty(chkNOExp1, "Enabled", (True))
                            End If
                        Else
                            If CentraleDiAllarme Then
                                myClsSafeSet.SetProperty(chkNOExp2, "Enabled", (False))
                                myClsSafeSet.SetProperty(lblRelease1, "Text", "[Opzione ""NESSUNO"" non disponibile]")
                            Else
                                myClsSafeSet.SetProperty(chkNOExp1, "Enabled", (False))
                            End If
                        End If
                    End If
                    ' Outside the U families, IoT check and cell scan are always disabled. Only
                    ' myDEBUG below re-enables them.
                    myClsSafeSet.SetProperty(btnCheckIoT, "Enabled", (False))
                    myClsSafeSet.SetProperty(btnCellScan, "Enabled", (False))
                End If


                ' Debug mode overrides every version rule above and enables the IoT controls.
                If myDEBUG Then
                    myClsSafeSet.SetProperty(gbiOT, "Enabled", (True))

                    myClsSafeSet.SetProperty(txtAccountIOT, "Enabled", (True))
                    myClsSafeSet.SetProperty(btnCheckIoT, "Enabled", (True))
                    myClsSafeSet.SetProperty(btnCellScan, "Enabled", (True))
                End If

                ' CycleTestBatt and the four NoteVarie entries are shown through ToString, so
                ' NoteVarie needs at least four entries.
                myClsSafeSet.SetProperty(txtBattTest, "Text", myMyParam.CycleTestBatt.ToString)
                myClsSafeSet.SetProperty(txtNote0, "Text", myMyParam.NoteVarie(0).ToString)
                myClsSafeSet.SetProperty(txtNote1, "Text", myMyParam.NoteVarie(1).ToString)
                myClsSafeSet.SetProperty(txtNote2, "Text", myMyParam.NoteVarie(2).ToString)
                myClsSafeSet.SetProperty(txtNote3, "Text", myMyParam.NoteVarie(3).ToString)

                ' The modem radio buttons are reset to Generico before detection.
                Try
                    ' If this reset throws, the exception is swallowed and the detection below
                    ' still runs.
                    rbSIM900.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbSIM900, False})
                    rbSIM800C.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbSIM800C, False})
                    rbSIM800F.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbSIM800F, False})
                    rbGenerico.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbGenerico, True})
                Catch ex As Exception
                End Try

                ' Only this block and the 5U test at startup set tipomicro from the device data.
                ' The label suffix near the end uses whatever value it holds afterwards.
                Try
                    ' Before a read has completed, the modem type is always shown as Generico.
                    If readDone = False Then

                        myClsSafeSet.SetProperty(txtTipoModem, "Text", "Generico")
                        rbGenerico.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbGenerico, True})
                    Else

                        ' The four NoteVarie values are joined as text and compared with fixed
                        ' strings, each of which picks a modem type. Any other string falls to
                        ' Generico and leaves tipomicro as it was.
                        Dim tempUINT As String = myMyParam.NoteVarie(0).ToString & myMyParam.NoteVarie(1).ToString & myMyParam.NoteVarie(2).ToString & myMyParam.NoteVarie(3).ToString
                        ' A 5U version skips the notes and is forced onto the A7670 branch.
                        If (InStr(1, myMyParam.Versione, "5U")) Then tempUINT = "37363730"

                        ' The notes are joined as decimal text. For example, 57, 48, 48 and 88
                        ' join to "57484888", which selects SIM900, and four zeros give "0000".
                        If tempUINT = "56484870" Then
                            tipomicro = " - SIM800F"
                            myClsSafeSet.SetProperty(txtTipoModem, "Text", "SIM800F")
                            rbSIM800F.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbSIM800F, True})
                            ' For SIM800F and SIM800C both the GSM and data group boxes are
                            ' disabled. SIM900, A7670 and Generico leave them as earlier steps set
                            ' them.
                            gpbxGsm.Invoke(New dGpBx(AddressOf fdGpBx), New Object() {gpbxGsm, False})
                            gpbxDati.Invoke(New dGpBx(AddressOf fdGpBx), New Object() {gpbxDati, False})
                        Else

                            If tempUINT = "56484867" Then
                                tipomicro = " - SIM800C"
                                myClsSafeSet.SetProperty(txtTipoModem, "Text", "SIM800C")
                                rbSIM800C.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbSIM800C, True})
                                gpbxGsm.Invoke(New dGpBx(AddressOf fdGpBx), New Object() {gpbxGsm, False})
                                gpbxDati.Invoke(New dGpBx(AddressOf fdGpBx), New Object() {gpbxDati, False})
                            Else
                                If tempUINT = "57484888" Then
                                    tipomicro = " - SIM900"
                                    myClsSafeSet.SetProperty(txtTipoModem, "Text", "SIM900")
                                    rbSIM900.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbSIM900, True})
                                Else
                                    ' "0000" only matches when all four notes are 0 and each turns
                                    ' into a single "0".
                                    If tempUINT = "0000" Or tempUINT = "48484848" Then
                                        ' Either "0000" or "48484848" selects SIM900, the same as
                                        ' the exact SIM900 string just above.
                                        tipomicro = " - SIM900"
                                        myClsSafeSet.SetProperty(txtTipoModem, "Text", "SIM900")
                                        rbSIM900.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbSIM900, True})
                                    Else
                                        If tempUINT = "37363730" Then
                                            tipomicro = " - A7670"
                                            myClsSafeSet.SetProperty(txtTipoModem, "Text", "A7670")
                                            rb4G.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rb4G, True})

                                        Else
                                            myClsSafeSet.SetProperty(txtTipoModem, "Text", "Generico")
                                            rbGenerico.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbGenerico, True})
                                        End If
                                    End If
                                End If
                            End If
                        End If
                        ' This runs after the match chain, so a 4U version always ends as SIM800F
                        ' whatever the notes held.
                        If InStr(1, myMyParam.Versione, "4U") Then
                            tipomicro = " - SIM800F"
                            myClsSafeSet.SetProperty(txtTipoModem, "Text", "SIM800F")
                            rbSIM800F.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbSIM800F, True})
                            gpbxGsm.Invoke(New dGpBx(AddressOf fdGpBx), New Object() {gpbxGsm, False})
                            gpbxDati.Invoke(New dGpBx(AddressOf fdGpBx), New Object() {gpbxDati, False})
                        End If
                    End If
                Catch ex As Exception
                End Try

                ' The suffix is appended only when the label holds text. The text is rebuilt from
                ' Versione each time, so repeated fills replace the suffix and do not add a second
                ' one. For example, version "V" with a SIM900 gives "V - SIM900".
                If InvokeGet(labelVersion, Function(tb) tb.Text) <> "" Then
                    myClsSafeSet.SetProperty(labelVersion, "Text", myMyParam.Versione.ToString & tipomicro)
                End If
                ' A wait above 600 is replaced by 220 on the parameter object itself. It is shown
                ' divided by 10 with integer division, so 220 gives "22" and 600 gives "60".
                If myMyParam.timWaitConnected > 600 Then
                    myMyParam.timWaitConnected = 220
                End If
                myClsSafeSet.SetProperty(txtWaitGprsConnect, "Text", (myMyParam.timWaitConnected \ 10).ToString)

                ' The listen and priority buttons default to checked and are cleared only when the
                ' device reports them off.
                btnInDefault.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {btnInDefault, (True)})
                If myMyParam.enableListen Then
                    btnInDefault.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {btnInDefault, (False)})
                End If
                chkPriority.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkPriority, True})
                If myMyParam.ListenPriority = False Then
                    chkPriority.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkPriority, False})
                End If

                ' Both listen ports, retryCallGprs and the four LAN address fields are shown
                ' through ToString or CStr, unscaled.
                myClsSafeSet.SetProperty(txtLocalPort1, "Text", myMyParam.ListenPort(0).ToString)
                myClsSafeSet.SetProperty(txtLocalPort2, "Text", myMyParam.ListenPort(1).ToString)
                myClsSafeSet.SetProperty(txtRetryIp, "Text", CStr(myMyParam.retryCallGprs))
                myClsSafeSet.SetProperty(txtLanIp, "Text", myMyParam.IpLANHost.ToString)
                myClsSafeSet.SetProperty(txtDns, "Text", myMyParam.IpLANDns.ToString)
                myClsSafeSet.SetProperty(txtGateway, "Text", myMyParam.IpLANGateway.ToString)
                myClsSafeSet.SetProperty(txtSubnet, "Text", myMyParam.IpLANMask.ToString)
                'SR 2*
                chkMOTORE.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkMOTORE, True})
                ' chkMOTORE and, below, chkEthernet start checked and are cleared when their
                ' SelectVector bit is 0.
                If (myMyParam.SelectVector And myMyParam.mkAbilitaMODEM) = 0 Then
                    chkMOTORE.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkMOTORE, False})
                    'fine lan
                End If
                chkEthernet.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkEthernet, True})
                If (myMyParam.SelectVector And myMyParam.mkUseLAN) = 0 Then
                    chkEthernet.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkEthernet, False})
                End If
                ' lockCheckBox stays True while cmbCentrale is reset to index 0 and the transport
                ' buttons are set. The Perseo block below moves cmbCentrale to index 1.
                lockCheckBox = True
                myClsSafeSet.SetProperty(cmbCentrale, "SelectedIndex", 0)
                rbT.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbT, True})
                rbU.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbU, False})
                ' With the TCP bit set, rbU is selected and the server button reads UDP. With it
                ' clear, rbT and TCP are used.
                If (myMyParam.SelectVector And myMyParam.mkTCP) > 0 Then
                    rbT.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbT, False})
                    rbU.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbU, True})
                End If

                ' When WebSelect is True, the btnSocket caption is left unchanged.
                If Not WebSelect Then
                    If (myMyParam.SelectVector And myMyParam.mkTCP) > 0 Then
                        myClsSafeSet.SetProperty(btnSocket, "Text", "Start" & vbCrLf & "Server" & vbCrLf & "UDP")
                    Else
                        myClsSafeSet.SetProperty(btnSocket, "Text", "Start" & vbCrLf & "Server" & vbCrLf & "TCP")
                    End If
                End If

                lockCheckBox = False
                ' Perseo forces both always-on checkboxes on and disabled and selects the second
                ' cmbCentrale entry.
                If (myMyParam.SelectVector And myMyParam.mkProtoPerseo) > 0 Then
                    ' Besides forcing always-on, Perseo disables GroupBox3 and selects rbID3.
                    lockCheckBox = True
                    rbID3.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbID3, True})
                    GroupBox3.Invoke(New dGpBx(AddressOf fdGpBx), New Object() {GroupBox3, False})
                    myClsSafeSet.SetProperty(cmbCentrale, "SelectedIndex", 1)

                    chkLanAlwaysOn.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkLanAlwaysOn, True})
                    chkGprsAlwaysOn.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkGprsAlwaysOn, True})
                    SetThreadSafeProperty(chkLanAlwaysOn, Function() chkLanAlwaysOn.Enabled, False)
                    SetThreadSafeProperty(chkGprsAlwaysOn, Function() chkGprsAlwaysOn.Enabled, False)


                    ' This keep-alive text is replaced by RadioFaro(0) in the LAN block below, so
                    ' the box ends showing RadioFaro(0). For Perseo both entries became 40 when
                    ' RadioFaro(1) was 0.
                    myClsSafeSet.SetProperty(txtLanKeepAlive, "Text", myMyParam.RadioFaro(1).ToString)
                    SetThreadSafeProperty(Label29, Function() Label29.Enabled, False)
                    SetThreadSafeProperty(txtLanKeepAlive, Function() txtLanKeepAlive.Enabled, False)
                    ' Under Perseo, lblKeep and Label29 switch to the control-transmission
                    ' captions. The non-Perseo branch sets lblKeep back to the connection-keeping
                    ' caption.
                    myClsSafeSet.SetProperty(lblKeep, "Text", "Trasmissione di Controllo [sec]")
                    myClsSafeSet.SetProperty(Label29, "Text", "Trasmissione di" & vbCrLf & "Controllo [sec]")
                    lockCheckBox = False
                Else
                    ' The non-Perseo branch re-enables GroupBox3, chkLanAlwaysOn, Label29 and
                    ' txtLanKeepAlive, which a Perseo fill disables. It also enables the survive
                    ' and max-exchange controls.
                    lockCheckBox = True
                    GroupBox3.Invoke(New dGpBx(AddressOf fdGpBx), New Object() {GroupBox3, True})
                    lockCheckBox = True
                    SetThreadSafeProperty(chkLanAlwaysOn, Function() chkLanAlwaysOn.Enabled, True)
                    SetThreadSafeProperty(Label35, Function() Label35.Enabled, True)
                    SetThreadSafeProperty(txtSopLan, Function() txtSopLan.Enabled, True)
                    SetThreadSafeProperty(Label34, Function() Label34.Enabled, True)
                    SetThreadSafeProperty(txtSopGprs, Function() txtSopGprs.Enabled, True)

                    SetThreadSafeProperty(lblMaxExchange, Function() lblMaxExchange.Enabled, True)
                    SetThreadSafeProperty(txtMaxGprsData, Function() txtMaxGprsData.Enabled, True)
                    SetThreadSafeProperty(Label29, Function() Label29.Enabled, True)
                    SetThreadSafeProperty(txtLanKeepAlive, Function() txtLanKeepAlive.Enabled, True)
                    lockCheckBox = True
                    ' rbID3X is cleared and rbID3 selected, so both protocol paths end with rbID3
                    ' selected.
                    rbID3X.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbID3X, False})
                    rbID3.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbID3, True})
                    myClsSafeSet.SetProperty(lblKeep, "Text", "Trasmissione di Mantenimento Connessione [sec]")
                    lockCheckBox = False
                End If
                lockCheckBox = False
                'SR 2*
                chkReset.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkReset, True})
                ' chkReset starts checked and is cleared when the modem-reset bit in SelectVector
                ' is 0.
                If (myMyParam.SelectVector And myMyParam.mkResetModem) = 0 Then chkReset.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkReset, False})
                'fine lan
                chkRiserva.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkRiserva, False})
                ' The reserve, link-down, deregistered and jammer checkboxes follow their
                ' TxDiagnostiche bits with the same clear-then-set pattern.
                If (myMyParam.TxDiagnostiche And myMyParam.mkTxRiserva) > 0 Then chkRiserva.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkRiserva, True})
                chkSendLan.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkSendLan, False})
                ' chkSendLan needs both the link-down diagnostic bit and the modem-enable bit.
                If (myMyParam.TxDiagnostiche And myMyParam.mkTxLinkDown) > 0 And (myMyParam.SelectVector And myMyParam.mkAbilitaMODEM) > 0 Then chkSendLan.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkSendLan, True})
                chkDeregistrato.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkDeregistrato, False})
                If (myMyParam.TxDiagnostiche And myMyParam.mkTxDeregistrato) > 0 Then chkDeregistrato.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkDeregistrato, True})
                chkSendJammer.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkSendJammer, False})
                If (myMyParam.TxDiagnostiche And myMyParam.mkTxJammDetect) > 0 Then chkSendJammer.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkSendJammer, True})

                lockCheckBox = True
                ' LAN always-on follows RadioFaro(0). For example, 40 checks the box, shows "40"
                ' as the keep-alive and zeroes the LAN no-data and max boxes, while 0 leaves the
                ' box unchecked and those fields enabled.
                chkLanAlwaysOn.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkLanAlwaysOn, False})
                myClsSafeSet.SetProperty(txtLanKeepAlive, "Text", myMyParam.RadioFaro(0).ToString)
                If (myMyParam.RadioFaro(0) > 0) Then
                    chkLanAlwaysOn.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkLanAlwaysOn, True})
                    ' Under Perseo the re-enabling is skipped, so the keep-alive box and Label29
                    ' stay disabled from the Perseo block.
                    If ((myMyParam.SelectVector And myMyParam.mkProtoPerseo) = 0) Then
                        SetThreadSafeProperty(txtLanKeepAlive, Function() txtLanKeepAlive.Enabled, True)
                        SetThreadSafeProperty(Label29, Function() Label29.Enabled, True)
                        'Lan Fission
                        SetThreadSafeProperty(Label35, Function() Label35.Enabled, True)
                        SetThreadSafeProperty(txtSopLan, Function() txtSopLan.Enabled, True)
                        SetThreadSafeProperty(Label34, Function() Label34.Enabled, True)
                        SetThreadSafeProperty(txtSopGprs, Function() txtSopGprs.Enabled, True)
                        SetThreadSafeProperty(lblMaxExchange, Function() lblMaxExchange.Enabled, True)
                    End If

                    ' With LAN always on, the LAN no-data and max boxes are disabled and set to
                    ' "0". This overwrites the values written earlier from timQueue(0) and
                    ' timMaxConnection(0).
                    SetThreadSafeProperty(Label30, Function() Label30.Enabled, False)
                    SetThreadSafeProperty(Label31, Function() Label31.Enabled, False)
                    SetThreadSafeProperty(txtNoLanData, Function() txtNoLanData.Enabled, False)
                    SetThreadSafeProperty(txtMaxLanData, Function() txtMaxLanData.Enabled, False)

                    SetThreadSafeProperty(txtNoLanData, Function() txtNoLanData.Text, "0")
                    SetThreadSafeProperty(txtMaxLanData, Function() txtMaxLanData.Text, "0")

                Else
                    ' With RadioFaro(0) at 0, these fields are enabled and keep the values written
                    ' earlier.
                    SetThreadSafeProperty(Label30, Function() Label30.Enabled, True)
                    SetThreadSafeProperty(Label31, Function() Label31.Enabled, True)
                    SetThreadSafeProperty(txtNoLanData, Function() txtNoLanData.Enabled, True)
                    SetThreadSafeProperty(txtMaxLanData, Function() txtMaxLanData.Enabled, True)
                End If
                lockCheckBox = False

                ' The calls are marshalled through rbNoTamper, but fdRbRb gets the first element
                ' of the argument array, so rbTamperClose and rbTamperOpen are the ones set by the
                ' later calls.
                rbNoTamper.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbNoTamper, False})
                rbNoTamper.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbTamperClose, False})
                rbNoTamper.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbTamperOpen, False})
                ' A TamperMode outside 0..2 leaves all three tamper radio buttons unchecked.
                If myMyParam.TamperMode = 0 Then
                    rbNoTamper.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbNoTamper, True})
                End If
                If myMyParam.TamperMode = 1 Then
                    rbNoTamper.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbTamperClose, True})
                End If
                If myMyParam.TamperMode = 2 Then
                    rbNoTamper.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbTamperOpen, True})
                End If

                chkTxTamperAlarm.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkTxTamperAlarm, CBool(myMyParam.TamperFlag And myMyParam.mkTxComparsa)})
                ' CBool turns the masked TamperFlag value into True when any masked bit is set, so
                ' the alarm and restore checkboxes each follow one bit.
                chkTxTamperRestore.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkTxTamperRestore, CBool(myMyParam.TamperFlag And myMyParam.mkTxRipristino)})
                ' The "open tamper" label is visible only for mode 2.
                If myMyParam.TamperMode = 2 Then
                    myClsSafeSet.SetProperty(lblTamperAperto, "Visible", True)
                Else
                    myClsSafeSet.SetProperty(lblTamperAperto, "Visible", False)
                End If
                'Lan fission
                SetThreadSafeProperty(chkTxOnOff2, Function() chkTxOnOff2.Visible, Not GetThreadSafeProperty(chkCentrale, Function() chkCentrale.Checked))
                ' chkTxOnOff2 is visible only while chkCentrale is unchecked. Its checked state
                ' then follows the on/off notification bit with clear-then-set.
                chkTxOnOff2.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkTxOnOff2, False})
                If (myMyParam.FlagsNotify And myMyParam.mkNotifInsDis) > 0 Then
                    chkTxOnOff2.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkTxOnOff2, True})
                End If
                'fine Lan
                Dim abilita As Boolean = GetThreadSafeProperty(chkCentrale, Function() chkCentrale.Checked)
                ' These are cleared only when chkCentrale is checked. Otherwise a checkbox keeps
                ' its earlier state when its bit is set.
                If (abilita) Then chkImpDunia.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkImpDunia, False})
                If (abilita) Then chkPanicDunia.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkPanicDunia, False})

                'Lan fission
                If (myMyParam.FlagsNotify And myMyParam.mkImpiantoSuUno) = 0 Then chkImpDunia.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkImpDunia, True})
                ' The test is inverted: a clear bit checks the box. When chkCentrale is unchecked
                ' and the bit is set, the checkbox keeps its earlier state.
                If (myMyParam.FlagsNotify And myMyParam.mkPanicoSuDue) = 0 Then chkPanicDunia.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkPanicDunia, True})

                'SR 2*
                'SR 2*
                If Tipo2G Then
                    ' Tipo2G comes from the startup version check. The 2G set fills the wireless,
                    ' siren, 485 and SMS-user fields, while the 4G branch fills only three timing
                    ' boxes and the tamper relay.
                    myClsSafeSet.SetProperty(txtWirLife, "Text", (myMyParam.timSurviveWireless).ToString)
                    myClsSafeSet.SetProperty(txtNumNoLife, "Text", myMyParam.NumFaultSurvive.ToString)
                    myClsSafeSet.SetProperty(txtAlarmExclude, "Text", myMyParam.NumCicliAutoEsclusione.ToString)
                    ' saveIndexUser is stored before the event is raised, so handlers see the
                    ' current combo index.
                    Dim IndexUser As Integer = GetThreadSafeProperty(cboNbrUser, Function() cboNbrUser.SelectedIndex)
                    saveIndexUser = IndexUser
                    ' The event gets the original mypar and the current combo index, so a handler
                    ' works on the same parameter object this fill reads.
                    RaiseEvent evChangeComboSelect(mypar, IndexUser)
                    SetThreadSafeProperty(chkSpeedInsert, Function() chkSpeedInsert.Checked, CBool(myMyParam.FlagsNotify And myMyParam.mkEnableInsSpeed))
                    chkTxExclude.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkTxExclude, False})
                    If (myMyParam.FlagsNotify And myMyParam.mkNotifEsclusione) > 0 Then chkTxExclude.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkTxExclude, True})
                    chkTxLowBattSens.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkTxLowBattSens, False})
                    If (myMyParam.FlagsNotify And myMyParam.mkNotifBattSensScar) > 0 Then chkTxLowBattSens.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkTxLowBattSens, True})
                    ' These two are set directly without Invoke. The masked Integer converts to
                    ' True when non-zero.
                    chkRingOut.Checked = myMyParam.FlagsNotify And myMyParam.mkAcusticOut
                    chkRingIn.Checked = myMyParam.FlagsNotify And myMyParam.mkAcusticIn
                    'Lan Fission

                    rbNormal.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbNormal, False})
                    rbOff.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbOff, False})
                    rbLower.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbLower, False})
                    ' A clear siren-mode bit means normal. When it is set, the off bit chooses
                    ' between off and lower.
                    If (myMyParam.FlagsNotify And myMyParam.mkModeSiren) = 0 Then
                        rbNormal.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbNormal, True})
                    Else
                        ' The masked Integer is converted to Boolean, so any non-zero result
                        ' selects off and zero selects lower.
                        If (myMyParam.FlagsNotify And myMyParam.mkOff) Then
                            rbOff.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbOff, True})
                        Else
                            rbLower.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbLower, True})
                        End If
                    End If
                    ' refreshListDevice gets TypeDeviceOn485 before the four keyboard no-audio
                    ' checkboxes are set from Option485.
                    refreshListDevice(myMyParam.TypeDeviceOn485)
                    'SR 2*
                    SetThreadSafeProperty(chkNoAudio1, Function() chkNoAudio1.Checked, CBool(myMyParam.Option485 And myMyParam.mkNoAudioKeyb1))
                    ' Like the first keyboard above, each of these no-audio checkboxes follows its
                    ' own Option485 bit through CBool.
                    SetThreadSafeProperty(chkNoAudio2, Function() chkNoAudio2.Checked, CBool(myMyParam.Option485 And myMyParam.mkNoAudioKeyb2))
                    SetThreadSafeProperty(chkNoAudio3, Function() chkNoAudio3.Checked, CBool(myMyParam.Option485 And myMyParam.mkNoAudioKeyb3))
                    SetThreadSafeProperty(chkNoAudio4, Function() chkNoAudio4.Checked, CBool(myMyParam.Option485 And myMyParam.mkNoAudioKeyb4))

                    'Lan fission
                    myClsSafeSet.SetProperty(txtTimeIn, "Text", myMyParam.timEntry.ToString)
                    ' timEntry and timExit are shown through ToString, and timSirena and timPausa
                    ' through CStr, all unscaled.
                    myClsSafeSet.SetProperty(txtTimeOut, "Text", myMyParam.timExit.ToString)
                    myClsSafeSet.SetProperty(txtCycle, "Text", CStr(myMyParam.timSirena))
                    myClsSafeSet.SetProperty(txtPause, "Text", CStr(myMyParam.timPausa))
                    myClsSafeSet.SetProperty(txtMaxCycle, "Text", myMyParam.Cicli.ToString)
                    'Lan Fission

                    chkTamperSirInt.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkTamperSirInt, CBool(myMyParam.TamperFlag And myMyParam.mkGoSirenInt)})
                    ' The relay and both siren tamper actions each follow one TamperFlag bit
                    ' through CBool.
                    chkTamperRelay.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkTamperRelay, CBool(myMyParam.TamperFlag And myMyParam.mkSetRelay)})
                    chkTamperSirExt.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkTamperSirExt, CBool(myMyParam.TamperFlag And myMyParam.mkGoSirenExt)})
                    myClsSafeSet.SetProperty(txtLevelBuzz, "Text", CStr(myMyParam.Buzzer))
                    myClsSafeSet.SetProperty(txtLevelSir, "Text", CStr(myMyParam.Sirena))

                    Dim nuser As Integer = GetThreadSafeProperty(cbUser, Function() cbUser.SelectedIndex)

                    ' This skips the call when no user is selected, since SelectedIndex is then
                    ' -1.
                    If nuser > 0 Or nuser = 0 Then
                        SetCheckSmsUser(mypar, nuser)
                    End If
                    ' The SMS limits, credit fields, switch frequency and installer password are
                    ' shown through ToString, unscaled.
                    myClsSafeSet.SetProperty(txtSms4h, "Text", myMyParam.MaxSmsUsers4H.ToString)
                    myClsSafeSet.SetProperty(txtSms24h, "Text", myMyParam.MaxSmsUsers24H.ToString)
                    myClsSafeSet.SetProperty(txtSms30g, "Text", myMyParam.MaxSmsUsers30G.ToString)
                    myClsSafeSet.SetProperty(txtGestore, "Text", myMyParam.CreditPhone.ToString)
                    myClsSafeSet.SetProperty(txtCreditText, "Text", myMyParam.CreditText.ToString)
                    myClsSafeSet.SetProperty(txtNumDay, "Text", myMyParam.CreditInterval.ToString)
                    myClsSafeSet.SetProperty(txtNumSwitch, "Text", myMyParam.FrequencySwitch.ToString)
                    myClsSafeSet.SetProperty(txtPwdInstallatore, "Text", myMyParam.InstallPassword.ToString)
                Else
                    ' In 4G mode timSirena, Cicli and timPausa go to txtAllarme, txtAlGiorno and
                    ' txtSmetti instead of the 2G boxes.
                    myClsSafeSet.SetProperty(txtAllarme, "Text", CStr(myMyParam.timSirena))

                    myClsSafeSet.SetProperty(txtAlGiorno, "Text", CStr(myMyParam.Cicli))
                    myClsSafeSet.SetProperty(txtSmetti, "Text", CStr(myMyParam.timPausa))
                    chkTamperRelay.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkTamperRelay, CBool(myMyParam.TamperFlag And myMyParam.mkSetRelay)})
                End If
                ' Code_ITid is shown as four uppercase hex digits, high byte first, each byte
                ' padded to two digits. For example, 4660 gives "12" & "34" = "1234", and 10 gives
                ' "00" & "0A" = "000A". Non-U1 versions without 4U/5U set it to 0 above, so they
                ' show "0000".
                numchk = myMyParam.Code_ITid
                ' Another example: 300 \ 256 = 1 gives "1", padded to "01", and 300 Mod 256 = 44
                ' gives "2C", so the account shows "012C".
                bcdstr = Hex(numchk \ 256)
                If bcdstr.Length = 1 Then bcdstr = "0" & bcdstr
                tmpst = Hex(numchk Mod 256)
                If tmpst.Length = 1 Then tmpst = "0" & tmpst
                bcdstr = bcdstr & tmpst

                myClsSafeSet.SetProperty(txtAccountIOT, "Text", (bcdstr))
                lockCheckBox = True

                ' Only these two values count as IoT enabled; any other value disables it. 23205
                ' also checks chkIOTSempre.
                If myMyParam.Enable_ITen = 42330 Or myMyParam.Enable_ITen = 23205 Then
                    ' EnDisdgw1 gets True on the enabled path and False otherwise, matching the
                    ' state of chkIOT.
                    EnDisdgw1(True)

                    chkIOT.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkIOT, True})
                    If myMyParam.Enable_ITen = 23205 Then
                        chkIOTSempre.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkIOTSempre, True})
                    Else
                        chkIOTSempre.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkIOTSempre, False})
                    End If
                    ' Label166 and Label179 are always set to opposite visibility, following the
                    ' IoT-enabled test.
                    myClsSafeSet.SetProperty(Label166, "Visible", True)
                    myClsSafeSet.SetProperty(Label179, "Visible", False)
                Else
                    EnDisdgw1(False)

                    chkIOT.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkIOT, False})
                    chkIOTSempre.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkIOTSempre, (False)})
                    myClsSafeSet.SetProperty(Label166, "Visible", False)
                    myClsSafeSet.SetProperty(Label179, "Visible", True)
                End If
                lockCheckBox = False
                ' txtMaxDay shows Msg_ITmd unscaled. The tier radio buttons below are derived from
                ' the same value.
                myClsSafeSet.SetProperty(txtMaxDay, "Text", myMyParam.Msg_ITmd.ToString)
                lockCheckBox = True
                rbOne.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbOne, (False)})
                rbSilver.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbSilver, (False)})
                rbGold.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbGold, (False)})
                rbPlatinum.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbPlatinum, (False)})
                ' Tiers by Msg_ITmd: below 3 is One, 3..50 is Silver, 51..100 is Gold, 101 and up
                ' is Platinum. For example, 50 gives Silver and 51 gives Gold.
                Select Case myMyParam.Msg_ITmd
                    Case < 3
                        rbOne.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbOne, (True)})
                    Case < 51
                        rbSilver.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbSilver, (True)})
                    Case < 101
                        rbGold.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbGold, (True)})
                    Case Else
                        rbPlatinum.Invoke(New dRbRb(AddressOf fdRbRb), New Object() {rbPlatinum, (True)})
                End Select
                lockCheckBox = False
                ' The IoT filter mask and count are shown through ToString.
                myClsSafeSet.SetProperty(txtFiltroIOT, "Text", myMyParam.Mask_ITmz.ToString)
                myClsSafeSet.SetProperty(txtMaxiOTz, "Text", myMyParam.count_ITcz.ToString)

                ' The original parameter is passed on, because myMyParam is cleared just after.
                SendDataToFormOpened(mypar)
                ' retval becomes True before the input and output fills. An exception from those
                ' still leaves the method and is not turned into a False result.
                retval = True
                ' Only the local reference is cleared.
                myMyParam = Nothing

                ' Inputs are filled only when not in alarm-panel mode; outputs are always filled.
                If Not CentraleDiAllarme Then SetValoriIngressi()
                ' SetValoriUscite runs inside the lock for every fill, right after the optional
                ' input fill.
                SetValoriUscite()
            End SyncLock
        End If
        If (Not retval) Then
            retval = retval
        End If
        Return retval
    End Function
End Class
