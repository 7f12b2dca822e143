' Event handlers for a zone-parameter editor that writes its edits into locPAR, which is indexed
' by zone number minus one. Clicks on the grid of zone, area A/B/C, 24h and panic labels cycle
' each label's colour and keep the zone's InputMode, area masks and InputFunction consistent with
' it. Text boxes, option checks, combos and check boxes edit the selected zone, the virtual-input
' map in mapInputForId3 and the FlagsNotify bits. OK commits pending text, runs the duplicate
' check and raises evZoneParam. Learning runs from btnLearn (evStartLearning) through
' StartWaitLearn to a System.Timers timer that restores the panels after 80 ticks.
Option Strict Off
Option Explicit On
Imports System.Runtime.InteropServices
Imports System.Threading
Imports Microsoft.Win32
Imports System.Timers
Imports System.Xml.XPath


Partial Public Class formZone
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared Click handler for every label in the zone grid, dispatched by control name. The
    ''' label's Tag is the row: label arrays are read at Tag, while locPAR arrays are read at Tag -
    ''' 1. For example, Tag 5 uses lblAname_Array(5) and locPAR.maskAreaA(4).
    ''' </summary>
    Private Sub lblZoneArea_click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim lb As Label = CType(sender, Label)
        Dim labTag As Integer = CInt(lb.Tag)
        Dim labTxt As String = lb.Text
        Dim labName As String = lb.Name

        '////SE LA ZONA è DISABILITATA in LblZname, allora deve essere abilitata per cambiare qualche mask
        If labName = "lblAname" Or labName = "lblBname" Or labName = "lblCname" Or labName = "lbl24name" Or labName = "lblSOSname" Then
            ' Only the area, 24h and panic labels are blocked on a disabled zone. A click on the
            ' zone label itself always passes, so a disabled zone can be turned back on.
            If lblZname_Array(labTag).BackColor = nullZoneColor Then
                RALRINIA.formBase.WrWarn("ZONA DISABILITATA!" & vbCrLf & "PER CAMBIARE LE SELEZIONI PRIMA OCCORRE ABILITARE LA ZONA")
                Exit Sub
            End If
        End If
        ' Clears any earlier warning once the click has been accepted.
        RALRINIA.formBase.WrWarn("")
        ' Restores the back colour of the previously selected group box. CType of Nothing gives
        ' Nothing and then .BackColor throws, so the empty Catch covers a first click with no
        ' previous selection.
        Try
            CType(oldgb_select, GroupBox).BackColor = gbMaster.BackColor
        Catch
        End Try
        gbEvidence(lb.Parent, e)

        Select Case labName
            Case "lblZname"
                ' Zone label toggle between ZoneOnColor and nullZoneColor. A colour other than
                ' these two falls into Case Else and changes nothing.
                Select Case lblZname_Array(labTag).BackColor
                    Case ZoneOnColor
                        lblZname_Array(labTag).BackColor = nullZoneColor
                        ' Disabling the zone also takes it out of all three areas (valNot) and
                        ' blanks its 24h and panic labels. InputFunction is left as it was.
                        locPAR.InputMode(labTag - 1) = locPAR.Disabled
                        '///SE DISABILITO LA ZONA TUTTI GLI EVENTUALI BACKcOLOR DI AREE E 24 DEVONO PASSARE ROSSO
                        lblAname_Array(labTag).BackColor = nullAreaColor
                        locPAR.maskAreaA(labTag - 1) = locPAR.valNot
                        lblBname_Array(labTag).BackColor = nullAreaColor
                        locPAR.maskAreaB(labTag - 1) = locPAR.valNot
                        lblCname_Array(labTag).BackColor = nullAreaColor
                        locPAR.maskAreaC(labTag - 1) = locPAR.valNot
                        lbl24name_array(labTag).BackColor = nullAreaColor
                        lblSOSname_array(labTag).BackColor = nullAreaColor

                        SetInfoZone(sender, e, False)
                    Case nullZoneColor
                        lblZname_Array(labTag).BackColor = ZoneOnColor
                        ' On re-enable the input mode comes from parOriginal: a zone that was
                        ' Wireless there becomes Wireless again, and any other becomes
                        ' NormalClose. The zone then rejoins all three areas as OR members.
                        If parOriginal.InputMode(labTag - 1) = parOriginal.Wireless Then
                            locPAR.InputMode(labTag - 1) = locPAR.Wireless
                        Else
                            locPAR.InputMode(labTag - 1) = locPAR.NormalClose
                        End If

                        locPAR.maskAreaA(labTag - 1) = locPAR.valInOr
                        locPAR.maskAreaB(labTag - 1) = locPAR.valInOr
                        locPAR.maskAreaC(labTag - 1) = locPAR.valInOr
                        SetInfoZone(sender, e, False)
                    Case Else
                End Select
            Case "lblAname"
                SetInfoZone(sender, e, False)
                ' Cycle: OR to AND to none to OR. Putting a zone in an area turns off its 24h or
                ' panic function, because those functions exclude areas.
                Select Case lblAname_Array(labTag).BackColor
                    ' OR becomes AND. The 24h and panic labels are blanked here as well.
                    ' InputFunction was already reset to Classic when this area was switched on
                    ' from the none state.
                    Case AreaOrColor
                        lblAname_Array(labTag).BackColor = AreaAndColor
                        lbl24name_array(labTag).BackColor = nullAreaColor
                        locPAR.maskAreaA(labTag - 1) = locPAR.valInAnd
                        lblSOSname_array(labTag).BackColor = nullAreaColor
                    Case AreaAndColor
                        lblAname_Array(labTag).BackColor = nullAreaColor
                        locPAR.maskAreaA(labTag - 1) = locPAR.valNot
                    Case nullAreaColor
                        lblAname_Array(labTag).BackColor = AreaOrColor
                        lbl24name_array(labTag).BackColor = nullAreaColor
                        locPAR.maskAreaA(labTag - 1) = locPAR.valInOr
                        lblSOSname_array(labTag).BackColor = nullAreaColor
                        ' Only the none-to-OR step touches InputFunction. A zone whose function is
                        ' Hour24 or Panic drops back to Classic because it now belongs to an area.
                        ' Any other function is kept.
                        If locPAR.InputFunction(labTag - 1) = locPAR.Hour24 Or locPAR.InputFunction(labTag - 1) = locPAR.Panic Then locPAR.InputFunction(labTag - 1) = locPAR.Classic
                    Case Else

                End Select
                SetInfoZone(sender, e, False)
                ' Saves the area A colour left by the cycle in lblAcolor_Array for this row.
                lblAcolor_Array(labTag) = lblAname_Array(labTag).BackColor
            Case "lblBname"
                SetInfoZone(sender, e, False)
                ' Same three-state cycle as area A, applied to lblBname_Array and maskAreaB.
                Select Case lblBname_Array(labTag).BackColor
                    Case AreaOrColor
                        lblBname_Array(labTag).BackColor = AreaAndColor
                        lbl24name_array(labTag).BackColor = nullAreaColor
                        locPAR.maskAreaB(labTag - 1) = locPAR.valInAnd
                        lblSOSname_array(labTag).BackColor = nullAreaColor
                    Case AreaAndColor
                        lblBname_Array(labTag).BackColor = nullAreaColor
                        locPAR.maskAreaB(labTag - 1) = locPAR.valNot
                    Case nullAreaColor
                        lblBname_Array(labTag).BackColor = AreaOrColor
                        lbl24name_array(labTag).BackColor = nullAreaColor
                        locPAR.maskAreaB(labTag - 1) = locPAR.valInOr
                        lblSOSname_array(labTag).BackColor = nullAreaColor
                        If locPAR.InputFunction(labTag - 1) = locPAR.Hour24 Or locPAR.InputFunction(labTag - 1) = locPAR.Panic Then locPAR.InputFunction(labTag - 1) = locPAR.Classic
                    Case Else

                End Select
                SetInfoZone(sender, e, False)
                ' Saves the area B colour left by the cycle in lblBcolor_Array.
                lblBcolor_Array(labTag) = lblBname_Array(labTag).BackColor
            Case "lblCname"
                SetInfoZone(sender, e, False)
                ' Same three-state cycle as area A, applied to lblCname_Array and maskAreaC.
                Select Case lblCname_Array(labTag).BackColor
                    Case AreaOrColor
                        lblCname_Array(labTag).BackColor = AreaAndColor
                        lbl24name_array(labTag).BackColor = nullAreaColor
                        locPAR.maskAreaC(labTag - 1) = locPAR.valInAnd
                        lblSOSname_array(labTag).BackColor = nullAreaColor
                    Case AreaAndColor
                        lblCname_Array(labTag).BackColor = nullAreaColor
                        locPAR.maskAreaC(labTag - 1) = locPAR.valNot
                    Case nullAreaColor
                        lblCname_Array(labTag).BackColor = AreaOrColor
                        lbl24name_array(labTag).BackColor = nullAreaColor
                        locPAR.maskAreaC(labTag - 1) = locPAR.valInOr
                        lblSOSname_array(labTag).BackColor = nullAreaColor
                        If locPAR.InputFunction(labTag - 1) = locPAR.Hour24 Or locPAR.InputFunction(labTag - 1) = locPAR.Panic Then locPAR.InputFunction(labTag - 1) = locPAR.Classic
                    Case Else

                End Select
                SetInfoZone(sender, e, False)
                ' Saves the area C colour left by the cycle in lblCcolor_Array.
                lblCcolor_Array(labTag) = lblCname_Array(labTag).BackColor
            Case "lbl24name"
                SetInfoZone(sender, e, False)
                ' 24h and panic share Area24OnColor and one InputFunction value. Turning either on
                ' takes the zone out of its areas and blanks the other function's label.
                Select Case lbl24name_array(labTag).BackColor
                    Case Area24OnColor
                        lbl24name_array(labTag).BackColor = nullAreaColor
                        ' Turning 24h off only sets InputFunction back to Classic. The area masks
                        ' stay at valNot until an area label is clicked again.
                        locPAR.InputFunction(labTag - 1) = locPAR.Classic
                    Case nullAreaColor
                        lbl24name_array(labTag).BackColor = Area24OnColor
                        '/// Tutte le aree devono essere disabilitate 
                        lblAname_Array(labTag).BackColor = nullAreaColor
                        lblBname_Array(labTag).BackColor = nullAreaColor
                        lblCname_Array(labTag).BackColor = nullAreaColor
                        lblSOSname_array(labTag).BackColor = nullAreaColor
                        ' Switching on writes Hour24 and valNot into all three area masks, so the
                        ' area labels cleared just above match the stored data.
                        locPAR.InputFunction(labTag - 1) = locPAR.Hour24
                        locPAR.maskAreaA(labTag - 1) = locPAR.valNot
                        locPAR.maskAreaB(labTag - 1) = locPAR.valNot
                        locPAR.maskAreaC(labTag - 1) = locPAR.valNot
                    Case Else
                End Select
                ' Saves the colour left by the toggle in lbl24Color_Array.
                lbl24Color_Array(labTag) = lbl24name_array(labTag).BackColor
                SetInfoZone(sender, e, False)
            Case "lblSOSname"
                SetInfoZone(sender, e, False)
                ' Mirror of the 24h toggle, but it stores Panic and blanks the 24h label instead
                ' of the panic one.
                Select Case lblSOSname_array(labTag).BackColor
                    Case Area24OnColor
                        lblSOSname_array(labTag).BackColor = nullAreaColor
                        locPAR.InputFunction(labTag - 1) = locPAR.Classic
                    Case nullAreaColor
                        lblSOSname_array(labTag).BackColor = Area24OnColor
                        '/// Tutte le aree devono essere disabilitate 
                        lblAname_Array(labTag).BackColor = nullAreaColor
                        lblBname_Array(labTag).BackColor = nullAreaColor
                        lblCname_Array(labTag).BackColor = nullAreaColor
                        lbl24name_array(labTag).BackColor = nullAreaColor
                        ' Switching on writes Panic and valNot into all three area masks, so the
                        ' blanked area labels match the stored data.
                        locPAR.InputFunction(labTag - 1) = locPAR.Panic
                        locPAR.maskAreaA(labTag - 1) = locPAR.valNot
                        locPAR.maskAreaB(labTag - 1) = locPAR.valNot
                        locPAR.maskAreaC(labTag - 1) = locPAR.valNot
                    Case Else
                End Select
                ' Saves the colour left by the toggle in lblSOSColor_Array.
                lblSOSColor_Array(labTag) = lblSOSname_array(labTag).BackColor
                SetInfoZone(sender, e, False)
        End Select
    End Sub
#Region "CARICAMANUALE"
    Private Sub formGenerale_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Note that here you have to handle the way you want to
        ' close your form.
        pnlWaitLearn.Visible = False 'pannello di attesa riprisitno
        ' Puts the learning controls back to their idle state. It also re-enables
        ' formBase.Panel38, which formZone_Load disabled, so closing the form by any route unlocks
        ' the main form.
        btnStopLearn.Enabled = True 'pulsante che interreomppe il caricamento
        btnLearn.Enabled = True 'pulsante che inizia il caricamento
        Panel2.Enabled = True
        formBase.Panel38.Enabled = True
    End Sub

#End Region
#Region "Conferma"
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Dim ix As Integer
        ' txtSensorNumber holds the 1-based number of the zone being edited. Pending text edits
        ' are committed only for numbers 1 to 64, and only when a key press has set txtChanged.
        ix = CInt(txtSensorNumber.Text)
        If ix > 0 And ix < 65 Then
            If txtChanged = True Then
                ' ConfirmTxtValue expects a zero-based index, hence ix - 1.
                ConfirmTxtValue(ix - 1)
            End If
        End If
        ' Entries 0 to 55 with ContactId 0 get 130, the same default ConfirmTxtValue uses for an
        ' out-of-range code.
        For i As Integer = 0 To 55
            If locPAR.ContactId(i) = 0 Then
                locPAR.ContactId(i) = 130
            End If
        Next

        ' The parameters are raised and copied into parOriginal only if CheckDuplicati returns
        ' True. That means no conflicts, or the user answered Yes. If it fails, locPAR stays
        ' edited and nothing is sent.
        If CheckDuplicati() Then
            RaiseEvent evZoneParam(locPAR)
            parOriginal = locPAR
        End If
    End Sub
#End Region
    Private Sub rbTelec_CheckedChanged_1(sender As Object, e As EventArgs)
          ' Device-number mode for remote controls. It changes the label, sets the 1-to-32 tooltip
          ' and hides the wait panel.
          Label7.Text = "N° Telecomando:"
        SetToolTipAndMAsk(True)
    End Sub
    Private Sub rbSensor_CheckedChanged_1(sender As Object, e As EventArgs)
        ' Zone mode. It changes the label and sets the tooltip to StartWire..MaxZone, the same
        ' range btnLearn_Click accepts.
        Label7.Text = "N° Zona:"
        SetToolTipAndMAsk(False)
    End Sub
    Private Sub SetToolTipAndMAsk(ByVal Telecom As Boolean)
        If Telecom Then
            ToolTip1.SetToolTip(txtNumberDevice, "Numero d'ordine tra 1 e 32")
            ' Goes through SetThreadSafeProperty rather than setting Visible directly, the same
            ' way the learning code does from other threads.
            SetThreadSafeProperty(pnlWaitLearn, Function() pnlWaitLearn.Visible, False)
        Else
            ToolTip1.SetToolTip(txtNumberDevice, "Numero Zona tra " & StartWire.ToString & " e " & MaxZone.ToString)
        End If
    End Sub
    Private Sub formZone_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StartPosition = FormStartPosition.Manual
        ' Places the form at a fixed offset inside formBase, measured from its tab control's left
        ' edge and Panel38's top edge.
        Me.Location = New Point(formBase.Left + formBase.TabControl1.Left + 100, formBase.Top + formBase.Panel38.Top + 25)
        pnlWaitLearn.BringToFront()
        pnlWaitLearn.Visible = False
        ' Made here, on the UI thread: under Mono a hidden panel gets its window where it is first shown,
        ' and StartWaitLearn shows it from the I/O thread (its timer then waits on Invoke for ever).
        pnlWaitLearn.Handle.ToInt32()
        ' Sets the zone limit for the two variants. rbT gives MaxZone 56 and MaxLabelRaw 8, with
        ' gpbxToDunia shown and usable only when rbID3 is checked. Otherwise MaxZone is MAXPERSEO,
        ' MaxLabelRaw is 5 and gpbxToPerseo is shown.
        If formBase.rbT.Checked = True Then
            MaxZone = 56
            MaxLabelRaw = 8
            gpbxToDunia.Visible = True
            gpbxToPerseo.Visible = False
            If formBase.rbID3.Checked = False Then
                gpbxToDunia.Enabled = False
            Else
                gpbxToDunia.Enabled = True
            End If
        Else
            gpbxToDunia.Visible = False
            gpbxToPerseo.Visible = True
            MaxZone = MAXPERSEO
            MaxLabelRaw = 5
        End If

        ' Panel38 on the main form stays disabled while this form is open. FormClosed and
        ' btnClose_Click re-enable it.
        formBase.Panel38.Enabled = False
        ' CreateView runs last, after MaxZone and MaxLabelRaw have been chosen.
        CreateView()
    End Sub

#Region "Text Controll"
    ''' <summary>
    ''' Digit filter for the numeric boxes. It accepts only characters 48 to 57 ('0' to '9') and
    ''' Backspace. Any other key is swallowed by setting Handled.
    ''' </summary>
    Private Sub txtNumber_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _
        txtSensorCode.KeyPress, txtSensorAnd.KeyPress, txtTimeOFF.KeyPress, txtTimeON.KeyPress, txtNumberDevice.KeyPress
        If ((e.KeyChar < Chr(48)) Or (e.KeyChar > Chr(57))) And (e.KeyChar <> ControlChars.Back) Then
            e.Handled = True
        End If
        ' txtChanged is set even for a rejected key, so btnOk_Click may re-commit text that has
        ' not changed, which is harmless.
        txtChanged = True
    End Sub

    ''' <summary>
    ''' txtSensorCode has both KeyPress handlers: the digit filter and this flag setter.
    ''' </summary>
    Private Sub txtText_Keypress(sender As Object, e As KeyPressEventArgs) Handles txtSensorCode.KeyPress, txtSensorName.KeyPress
        txtChanged = True
    End Sub
    ''' <summary>
    ''' Clamps the text boxes and then copies them into locPAR at zero-based index ix. The clamped
    ''' values are written back to the boxes, so the user sees what was stored.
    ''' </summary>
    Private Sub ConfirmTxtValue(ix As Integer)
        Try
            ' Val reads the leading number, so "12ab" counts as 12. A code outside 100 to 999,
            ' including an empty box (Val 0), becomes 130.
            If Val(txtSensorCode.Text) < 100 Or Val(txtSensorCode.Text) > 999 Then
                txtSensorCode.Text = CStr(130)
            End If
            ' An AND partner above MaxZone becomes 0.
            If Val(txtSensorAnd.Text) > MaxZone Then
                txtSensorAnd.Text = CStr(0)
            End If
            ' Both filter times are capped at 360. For example, "500" is shown and stored as 360.
            If (Val(txtTimeOFF.Text) > 360) Then
                txtTimeOFF.Text = CStr(360)
            End If
            If (Val(txtTimeON.Text) > 360) Then
                txtTimeON.Text = CStr(360)
            End If
            ' Names longer than 16 characters keep only their first 16.
            If (txtSensorName.Text.Length > 16) Then
                txtSensorName.Text = Mid(txtSensorName.Text, 1, 16)
            End If

            ' Val("") is 0 and passes the checks, and an empty field is stored as 0 the same way.
            locPAR.timFiltraOff(ix) = CUShort(Val(txtTimeOFF.Text))
            locPAR.timFiltraOn(ix) = CUShort(Val(txtTimeON.Text))
            locPAR.InputAnded(ix) = CByte(Val(txtSensorAnd.Text))
            ' If any conversion here throws, the empty Catch skips the remaining assignments and
            ' leaves txtChanged True, so the edit stays pending.
            locPAR.ContactId(ix) = CUShort(txtSensorCode.Text)
            locPAR.ZoneName(ix) = txtSensorName.Text
            txtChanged = False
        Catch ex As Exception

        End Try

    End Sub
#End Region


    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Re-enables the main form's Panel38 before the form goes away, as FormClosed also does.
        formBase.Panel38.Enabled = True
        Me.Dispose()
        Me.Close()
    End Sub
    Private Sub myclbOption_ItemCheck(sender As Object, e As Windows.Forms.ItemCheckEventArgs) Handles myClbOption.ItemCheck
        ' The lock flag stops this handler from re-entering. It also means any code that sets lock
        ' can change check states without altering InputFlags.
        If lock = False Then
            lock = True
            Dim ix As Integer = CInt(txtSensorNumber.Text)
            Dim opt As Integer = myClbOption.SelectedIndex
            If e.NewValue = CheckState.Checked Then
                ' CaseZoneFunction(opt, True) supplies the bit mask for the option at
                ' SelectedIndex. Or sets the mask on the selected zone and And Not clears it.
                locPAR.InputFlags(ix - 1) = locPAR.InputFlags(ix - 1) Or CaseZoneFunction(opt, True)
            Else
                locPAR.InputFlags(ix - 1) = locPAR.InputFlags(ix - 1) And Not CaseZoneFunction(opt, True)
            End If
            lock = False
        End If
    End Sub

#Region "CARICAMANUALE"
    Private Sub btnLearn_Click(sender As Object, e As EventArgs) Handles btnLearn.Click
        Dim GoApprendimentoLauncher As Boolean = False
        ' Non-numeric text does nothing at all: no message and no event.
        If IsNumeric(txtNumberDevice.Text) Then
            Dim deviceNumber As Integer = CInt(txtNumberDevice.Text)
            ' Zones below StartWire are wired only. Accepted numbers run from StartWire to
            ' MaxZone, and the stored globNumber is zero-based.
            If deviceNumber > (StartWire - 1) And deviceNumber < (MaxZone + 1) Then
                ' Example with MaxZone 56: entering 56 stores globNumber 55, while 57 is rejected
                ' with a message and the box is cleared.
                formBase.globNumber = CByte(deviceNumber - 1)
                formBase.globDeviceLearnCancel = 1
                formBase.globTxItem = 1
                formBase.globTxix = 0
                GoApprendimentoLauncher = True
            Else
                MsgBox("Le Zone da 1 a " & (StartWire - 1).ToString & " possono essere solo FILARI." & vbCrLf & "I numeri ammessi per le zone WIRELESS vanno da " & StartWire.ToString & " a " & MaxZone.ToString, MsgBoxStyle.OkOnly, "Attenzione")
                txtNumberDevice.Text = ""

            End If
        End If
        If GoApprendimentoLauncher Then
            ' The event is raised only after the globals above are set, so its handlers see the
            ' new device number.
            RaiseEvent evStartLearning()
        End If
        GoApprendimentoLauncher = False
    End Sub
    ''' <summary>
    ''' Public entry point for the learning sequence, which may call it from a non-UI thread, hence
    ''' SetThreadSafeProperty. It shows the wait panel and locks Panel2 until TimerWait_Elapsed or
    ''' FormClosed releases them.
    ''' </summary>
    Public Sub StartWaitLearn()
        'SETTO IL FORM COME NELLA CHIAMATA wait TIMER per iniziare l'attendta
        SetThreadSafeProperty(pnlWaitLearn, Function() pnlWaitLearn.Visible, True)
        SetThreadSafeProperty(Panel2, Function() Panel2.Enabled, False)

    End Sub
    Private Sub btnStopLearn_Click(sender As Object, e As EventArgs) Handles btnStopLearn.Click
        ' In questa funzione blocco il tasto STOP e uso il testo del label per informare che si atende il time 255 segnalazione fine lettura riepilogo
        ' e in Wait GetAllParamWait mi occupo di interrompere il loop di lettura dei dati.
        ' se non interrompo il loop e la condizione sarà interrotta dal Time-Out nel codice WAIT GetAllParamWait
        ' che ha un ciclo erverso di 255 incrementi partendo da un certo InizioRicezione48:56:47
        saveText = lblLearn.Text
        btnStopLearn.Enabled = False
        lblLearn.Text = "...Attesa rilettura parametri per conferma..."
        lblLearn.TextAlign = ContentAlignment.MiddleCenter
        timWaitInfo = 0 '//inizializzaviariabile che conta i tics_da 0 a 255
        ' Detaching before attaching keeps a single handler on TimerWait when Stop is clicked more
        ' than once. RemoveHandler on a handler that is not attached does nothing.
        RemoveHandler TimerWait.Elapsed, AddressOf TimerWait_Elapsed
        ' 100 ms ticks against the threshold of 80 in TimerWait_Elapsed give a wait of about 8
        ' seconds.
        TimerWait.Interval = 100
        TimerWait.Enabled = True
        AddHandler TimerWait.Elapsed, AddressOf TimerWait_Elapsed

        ' The reload request is raised after the timer starts, so the wait covers the reread of
        ' the parameters.
        RaiseEvent evReload()
    End Sub

    ''' <summary>
    ''' System.Timers.Timer raises Elapsed on a thread-pool thread, so every control change here
    ''' goes through SetThreadSafeProperty.
    ''' </summary>
    Private Sub TimerWait_Elapsed(sender As System.Object, e As System.Timers.ElapsedEventArgs)
        timWaitInfo += 1
        'Se trova la conferma di fine lettura zone chiude l'evento e resetta il label
        If timWaitInfo >= 80 Then
            RemoveHandler TimerWait.Elapsed, AddressOf TimerWait_Elapsed
            SetThreadSafeProperty(pnlWaitLearn, Function() pnlWaitLearn.Visible, False)
            SetThreadSafeProperty(lblLearn, Function() lblLearn.Text, saveText)
            SetThreadSafeProperty(btnStopLearn, Function() btnStopLearn.Enabled, True)
            SetThreadSafeProperty(Panel2, Function() Panel2.Enabled, True)
            ' The warning is skipped only when the count equals 255 at this point.
            If timWaitInfo <> 255 Then
                MsgBox("Nessuna conferma di apprendimento!" & vbCrLf & "Verificare la connessione con la periferica.", MsgBoxStyle.OkOnly, "Attenzione")
            End If
            timWaitInfo = 0
        End If
    End Sub
    Private Sub btnReload_Click(sender As Object, e As EventArgs) Handles btnReload.Click
        ' Asks for the parameters to be read again, without the Stop button's wait timer.
        RaiseEvent evReload()
    End Sub
#End Region
    Private Sub btnAlert_Click(sender As Object, e As EventArgs) Handles btnAlert.Click
        ' Shows a fixed warning about virtual inputs overlapping local zones. It changes no state.
        MsgBox("Attenzione: CI SONO INGRESSI VIRTUALI SOVRAPPOSTI A ZONE LOCALI. Questo fatto può creare problemi nell'identificare la sorgente delle variazioni di stato." & vbCrLf & "Controllare gli assegnamenti programmati tra zone locali e ingressi da trasmettere alla Centrale Operativa.", MsgBoxStyle.OkOnly, "DUPLICATI")
    End Sub
    Private Sub cmbA_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbA.SelectedIndexChanged
        ' Slots 64 to 69 of mapInputForId3 hold the inputs chosen for the virtual signals: 64 to
        ' 66 are areas A to C, 67 and 68 are the internal and external tamper, and 69 is panic.
        ' CheckDuplicati reads the same slots.
        locPAR.mapInputForId3(64) = CByte(cmbA.SelectedIndex)

    End Sub
    Private Sub cmbB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbB.SelectedIndexChanged
        ' Area B virtual input, slot 65.
        locPAR.mapInputForId3(65) = CByte(cmbB.SelectedIndex)
    End Sub
    Private Sub cmbC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbC.SelectedIndexChanged
        ' Area C virtual input, slot 66.
        locPAR.mapInputForId3(66) = CByte(cmbC.SelectedIndex)
    End Sub
    Private Sub cmbPanicPerseo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPanicPerseo.SelectedIndexChanged
        ' The panic selection goes to slot 69, after the two tamper slots.
        locPAR.mapInputForId3(69) = CByte(cmbPanicPerseo.SelectedIndex)
    End Sub
    Private Sub cmbTampintPerseo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTampintPerseo.SelectedIndexChanged
        ' Internal tamper virtual input, slot 67.
        locPAR.mapInputForId3(67) = CByte(cmbTampintPerseo.SelectedIndex)
    End Sub
    Private Sub cmbTampextPerseo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTampextPerseo.SelectedIndexChanged
        ' External tamper virtual input, slot 68.
        locPAR.mapInputForId3(68) = CByte(cmbTampextPerseo.SelectedIndex)
    End Sub
    Private Sub chkTxImpianto_CheckedChanged(sender As Object, e As EventArgs) Handles chkTxImpianto.CheckedChanged
        ' While lockCheckBox is True, check changes leave FlagsNotify untouched, so the boxes can
        ' be set without writing back.
        If lockCheckBox Then
            Exit Sub
        End If
        If chkTxImpianto.Checked = True Then
            ' Checked sets mkNotifInsDis and unchecked clears it.
            locPAR.FlagsNotify = locPAR.FlagsNotify Or locPAR.mkNotifInsDis
        Else
            locPAR.FlagsNotify = locPAR.FlagsNotify And Not locPAR.mkNotifInsDis
        End If


    End Sub
    Private Sub chkImpDunia_CheckedChanged(sender As Object, e As EventArgs) Handles chkImpDunia.CheckedChanged
        If lockCheckBox Then
            Exit Sub
        End If
        ' Inverted sense: checked clears mkImpiantoSuUno. While the bit is clear, CheckDuplicati
        ' treats local entries mapped to input 1 as conflicts.
        If chkImpDunia.Checked Then
            locPAR.FlagsNotify = locPAR.FlagsNotify And Not locPAR.mkImpiantoSuUno
        Else
            locPAR.FlagsNotify = locPAR.FlagsNotify Or locPAR.mkImpiantoSuUno
        End If
    End Sub
    Private Sub chkPanicDunia_CheckedChanged(sender As Object, e As EventArgs) Handles chkPanicDunia.CheckedChanged
        If lockCheckBox Then
            Exit Sub
        End If
        ' Inverted sense: checked clears mkPanicoSuDue. While the bit is clear, CheckDuplicati
        ' treats local entries mapped to input 2 as conflicts.
        If chkPanicDunia.Checked Then
            locPAR.FlagsNotify = locPAR.FlagsNotify And Not locPAR.mkPanicoSuDue
        Else
            locPAR.FlagsNotify = locPAR.FlagsNotify Or locPAR.mkPanicoSuDue
        End If
    End Sub
    ''' <summary>
    ''' Returns True when the parameters may be sent. It scans local entries 0 to 55 of
    ''' mapInputForId3 against the six virtual slots and the two fixed inputs. On any conflict it
    ''' lists them and asks the user, and on an exception it returns False.
    ''' </summary>
    Private Function CheckDuplicati() As Boolean
        Dim isDupl01, isDupl02, isDupl03, isDupl04, isDupl05, isDupl06, isDupl07, isDupl08 As Boolean
        isDupl01 = False : isDupl02 = False : isDupl03 = False : isDupl04 = False : isDupl05 = False : isDupl06 = False : isDupl07 = False : isDupl08 = False
        Try
            With locPAR
                Dim ZoneMappedA As Integer = .mapInputForId3(64)
                Dim ZoneMappedB As Integer = .mapInputForId3(65)
                Dim ZoneMappedC As Integer = .mapInputForId3(66)
                Dim ZoneMappedIntTamper As Integer = .mapInputForId3(67)
                Dim ZoneMappedExtTamper As Integer = .mapInputForId3(68)
                Dim ZoneMappedPanic As Integer = .mapInputForId3(69)
                For I As Integer = 0 To 55
                    ' A slot mapped to 0 is never compared. For example, if slot 64 holds 5 and
                    ' entry 10 also holds 5, isDupl01 is set and the message lists area A on input
                    ' 5.
                    If ZoneMappedA > 0 Then
                        If .mapInputForId3(I) = ZoneMappedA Then isDupl01 = True
                    End If
                    If ZoneMappedB > 0 Then
                        If .mapInputForId3(I) = ZoneMappedB Then isDupl02 = True
                    End If
                    If ZoneMappedC > 0 Then
                        If .mapInputForId3(I) = ZoneMappedC Then isDupl03 = True
                    End If
                    If ZoneMappedIntTamper > 0 Then
                        If .mapInputForId3(I) = ZoneMappedIntTamper Then isDupl04 = True
                    End If
                    If ZoneMappedExtTamper > 0 Then
                        If .mapInputForId3(I) = ZoneMappedExtTamper Then isDupl05 = True
                    End If
                    If ZoneMappedPanic > 0 Then
                        If .mapInputForId3(I) = ZoneMappedPanic Then isDupl06 = True
                    End If
                    ' Input 1 counts as a conflict only while the mkImpiantoSuUno bit is clear.
                    If (locPAR.FlagsNotify And locPAR.mkImpiantoSuUno) = 0 Then
                        If .mapInputForId3(I) = 1 Then isDupl07 = True
                    End If
                    ' Input 2 counts as a conflict only while the mkPanicoSuDue bit is clear.
                    If (locPAR.FlagsNotify And locPAR.mkPanicoSuDue) = 0 Then
                        If .mapInputForId3(I) = 2 Then isDupl08 = True
                    End If
                Next
                Dim msgDupl As String = "ATTENZIONE" & vbCrLf & "CI SONO ZONE LOCALI CON LO STESSO NUMERO" & vbCrLf & "DI INGRESSO ASSEGNATO A ZONE VIRTUALI" & vbCrLf & vbCrLf

                If isDupl01 Then msgDupl &= "Stato Area A su Ingresso " & .mapInputForId3(64).ToString & vbCrLf
                If isDupl02 Then msgDupl &= "Stato Area B su Ingresso " & .mapInputForId3(65).ToString & vbCrLf
                If isDupl03 Then msgDupl &= "Stato Area C su Ingresso " & .mapInputForId3(66).ToString & vbCrLf
                If isDupl04 Then msgDupl &= "Tamper Interno su Ingresso " & .mapInputForId3(67).ToString & vbCrLf
                If isDupl05 Then msgDupl &= "Tamper Esterno su Ingresso " & .mapInputForId3(68).ToString & vbCrLf
                If isDupl06 Then msgDupl &= "Panico su Ingresso " & .mapInputForId3(69).ToString & vbCrLf
                If isDupl07 Then msgDupl &= "Stato Impianto su Ingresso 1" & vbCrLf
                If isDupl08 Then msgDupl &= "Panico su Ingresso 2" & vbCrLf

                ' With no conflicts the parameters go through without a prompt. Otherwise only a
                ' Yes answer lets btnOk_Click send them.
                If isDupl01 Or isDupl02 Or isDupl03 Or isDupl04 Or isDupl05 Or isDupl06 Or isDupl07 Or isDupl08 Then
                    msgDupl &= vbCrLf & "Confermi comunque la programmazione?"
                    If MsgBox(msgDupl, MsgBoxStyle.YesNo, "PRESENZA DUPLICATI") = MsgBoxResult.Yes Then
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return True
                End If
            End With

        Catch ex As Exception
            Return False
        End Try

    End Function
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Reuses an existing formCODICI that is still open and brings it to the front. If the old
        ' one was disposed, a new one is opened just right of this form at the same top. If none
        ' was ever created, a new one opens wherever Show places it.
        If IsNothing(evCODICI) = False Then
            If evCODICI.IsDisposed = False Then
                evCODICI.Show()
                evCODICI.BringToFront()
                Exit Sub
            End If
            evCODICI = New formCODICI
            evCODICI.WindowState = FormWindowState.Normal
            evCODICI.Left = Me.Left + Me.Width + 2
            evCODICI.Top = Me.Top
            evCODICI.Show()
            Exit Sub
        End If
        evCODICI = New formCODICI
        evCODICI.Show()
    End Sub

End Class
