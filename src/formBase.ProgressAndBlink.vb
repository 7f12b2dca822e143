' Clears the panel display before a new read, drives two progress bars, runs a fixed decryption
' call, refills the event or message grid and makes the SOS label blink. btnGlobal_Click resets
' the ParDOWN data and every zone, output, siren and status indicator to the notavailable colour.
' It then sets subCaseIo and nxtStatusIO and passes control to btnSync_Click. OnOffProgressBar
' advances one of two bars or hides and zeroes both. TimerBlink_Elapsed alternates lblSOS between
' two colours until lblSOS_Click detaches it and fixes the colour from ParDOWN.DiagSos.
Imports System.Threading


Partial Public Class formBase
    Inherits System.Windows.Forms.Form

    ' **   comando particolare
    Private Sub btnGlobal_Click(sender As Object, e As EventArgs) Handles btnGlobal.Click, btnCollaudoRead.Click, btnDIAG.Click
        Dim nPAR As Integer
        Dim myX As Integer

        ' If the preliminary check fails, the routine exits before anything is cleared, so the
        ' previous display and data stay as they were.
        If Not CheckPreliminary() Then Exit Sub
        ParDOWN.InitDynamicStruct()        ' *** azzero la struttura dati ***

        ' **** Azzera campi stato varie ****
        For nPAR = 0 To 63
            ' Each pass of the inner loop sets both the zone label and its stored colour for
            ' indices 0–63, so lblZone_Array and lblZoneColor_Array must hold at least 64 entries.
            For myX = 0 To 63
                lblZone_Array(myX).BackColor = ColorTranslator.FromHtml(notavailable)
                lblZoneColor_Array(myX) = ColorTranslator.FromHtml(notavailable)
            Next
        Next

        ' *** azzera uscite ***
        For nPAR = 0 To 31
            ' For each of outputs 0–31, the state flag, the label colour and the stored copy
            ' StatusOutCopy are reset together, so the three stay in step.
            ParDOWN.OutputStatus(nPAR) = False
            lblOutput_Array(nPAR).BackColor = ColorTranslator.FromHtml(notavailable)
            StatusOutCopy(nPAR) = 51 '0x33
        Next

        ' *** spegni sirene ***
        LabelA.BackColor = ColorTranslator.FromHtml(notavailable)
        LabelB.BackColor = ColorTranslator.FromHtml(notavailable)
        LabelC.BackColor = ColorTranslator.FromHtml(notavailable)

        lblTA.BackColor = ColorTranslator.FromHtml(notavailable)
        lblTB.BackColor = ColorTranslator.FromHtml(notavailable)
        lblTC.BackColor = ColorTranslator.FromHtml(notavailable)

        lblSirExtAb.Text = ""
        lblSirIntAb.Text = ""
        lblRelAb.Text = ""

        ' --- disabilito ---
        lblSOS.Enabled = False
        lblS.Enabled = False
        SosRegular()

        lblAC.Enabled = False
        lbl220.Enabled = False
        lblACFilter.Enabled = False
        lbl220F.Enabled = False
        lblBatt.Enabled = False
        lblBC.Enabled = False
        lblTamper.Enabled = False
        lblTp.Enabled = False
        lblLAN.Enabled = False
        lblL.Enabled = False
        lblGPRS.Enabled = False
        lblC0.Enabled = False
        lblSIGNAL.Enabled = False
        lblJ.Enabled = False

        ' --- setto i colori + visualizzo nomi ---
        lblSOS.BackColor = ColorTranslator.FromHtml(notavailable)
        lblS.BackColor = ColorTranslator.FromHtml(notavailable)
        lblSOSY.Visible = False
        lblAC.BackColor = ColorTranslator.FromHtml(notavailable)
        lbl220.BackColor = ColorTranslator.FromHtml(notavailable)
        lbl220N.Visible = False
        lblACFilter.BackColor = ColorTranslator.FromHtml(notavailable)
        lbl220F.BackColor = ColorTranslator.FromHtml(notavailable)
        lbl220FY.Visible = False
        lblBatt.BackColor = ColorTranslator.FromHtml(notavailable)
        lblBC.BackColor = ColorTranslator.FromHtml(notavailable)
        lblBattN.Visible = False
        lblTamper.BackColor = ColorTranslator.FromHtml(notavailable)
        lblTp.BackColor = ColorTranslator.FromHtml(notavailable)
        lblTMPA.Visible = False
        lblLAN.BackColor = ColorTranslator.FromHtml(notavailable)
        lblL.BackColor = ColorTranslator.FromHtml(notavailable)
        lblLANN.Visible = False
        setCampo(0)
        lblGPRS.BackColor = ColorTranslator.FromHtml(notavailable)
        lblC0.BackColor = ColorTranslator.FromHtml(notavailable)
        lblC0.Enabled = False
        lblMODD.Visible = False
        lblSIGNAL.BackColor = ColorTranslator.FromHtml(notavailable)
        lblJ.BackColor = ColorTranslator.FromHtml(notavailable)
        lblJMMY.Visible = False

        'borderini
        SetThreadSafeProperty(lblInput1, Function() lblInput1.Text, "?")
        SetThreadSafeProperty(lblInput1, Function() lblInput1.BackColor, Color.Gray)
        SetThreadSafeProperty(lblInput2, Function() lblInput2.Text, "?")
        SetThreadSafeProperty(lblInput2, Function() lblInput2.BackColor, Color.Gray)
        SetThreadSafeProperty(lblInput3, Function() lblInput3.Text, "?")
        SetThreadSafeProperty(lblInput3, Function() lblInput3.BackColor, Color.Gray)
        SetThreadSafeProperty(lblInput4, Function() lblInput4.Text, "?")
        SetThreadSafeProperty(lblInput4, Function() lblInput4.BackColor, Color.Gray)
        SetThreadSafeProperty(lblInput5, Function() lblInput5.Text, "?")
        SetThreadSafeProperty(lblInput5, Function() lblInput5.BackColor, Color.Gray)
        SetThreadSafeProperty(lblInput6, Function() lblInput6.Text, "?")
        SetThreadSafeProperty(lblInput6, Function() lblInput6.BackColor, Color.Gray)
        SetThreadSafeProperty(lblInput7, Function() lblInput7.Text, "?")
        SetThreadSafeProperty(lblInput7, Function() lblInput7.BackColor, Color.Gray)
        SetThreadSafeProperty(lblInput8, Function() lblInput8.Text, "?")
        SetThreadSafeProperty(lblInput8, Function() lblInput8.BackColor, Color.Gray)
        SetThreadSafeProperty(lblInput9, Function() lblInput9.Text, "?")
        SetThreadSafeProperty(lblInput9, Function() lblInput9.BackColor, Color.Gray)
        SetThreadSafeProperty(lblInput10, Function() lblInput10.Text, "?")
        SetThreadSafeProperty(lblInput10, Function() lblInput10.BackColor, Color.Gray)
        SetThreadSafeProperty(lblInput11, Function() lblInput11.Text, "?")
        SetThreadSafeProperty(lblInput11, Function() lblInput11.BackColor, Color.Gray)
        SetThreadSafeProperty(lblInput12, Function() lblInput12.Text, "?")
        SetThreadSafeProperty(lblInput12, Function() lblInput12.BackColor, Color.Gray)
        SetThreadSafeProperty(lblInput13, Function() lblInput13.Text, "?")
        SetThreadSafeProperty(lblInput13, Function() lblInput13.BackColor, Color.Gray)
        SetThreadSafeProperty(lblInput14, Function() lblInput14.Text, "?")
        SetThreadSafeProperty(lblInput14, Function() lblInput14.BackColor, Color.Gray)
        SetThreadSafeProperty(lblInput15, Function() lblInput15.Text, "?")
        SetThreadSafeProperty(lblInput15, Function() lblInput15.BackColor, Color.Gray)
        SetThreadSafeProperty(lblInput16, Function() lblInput16.Text, "?")
        SetThreadSafeProperty(lblInput16, Function() lblInput16.BackColor, Color.Gray)
        SetThreadSafeProperty(lblCampo, Function() lblCampo.Text, "Campo ?")

        DebugTARGET = ""

        ' Both values must be set before btnSync_Click runs, because the call that follows reads
        ' them as its starting point.
        subCaseIo = &H19
        nxtStatusIO = &H3C
        ' The original sender and e are passed on, so btnSync_Click sees whichever of the three
        ' buttons was clicked.
        btnSync_Click(sender, e)
    End Sub


    Private Sub OnOffProgressBar(incprogr As Boolean, what As Integer)
        Dim value As Integer

        ' When incprogr is True, what = 1 advances bar 1 by the block size and any other value
        ' advances bar 2 by one; when it is False, both bars are hidden and reset.
        If incprogr Then
            If what = 1 Then
                SetThreadSafeProperty(ProgressBar1, Function() ProgressBar1.Visible, True)
                value = GetThreadSafeProperty(ProgressBar1, Function() ProgressBar1.Value)
                ' Val reads the leading number of the text, and non-numeric text gives 0, so the
                ' bar does not move. Example: value 90, block text "20", Maximum 100 gives 110,
                ' which is clamped to 100.
                value = CInt(value + Val(txtBlockFileUp.Text))
                If value > ProgressBar1.Maximum Then
                    value = ProgressBar1.Maximum
                End If
                SetThreadSafeProperty(ProgressBar1, Function() ProgressBar1.Value, value)
            Else
                SetThreadSafeProperty(ProgressBar2, Function() ProgressBar2.Visible, True)
                value = GetThreadSafeProperty(ProgressBar2, Function() ProgressBar2.Value)
                Dim max = GetThreadSafeProperty(ProgressBar2, Function() ProgressBar2.Maximum)
                ' Bar 2 stops at its maximum. Example: at 50 of 50 it stays at 50 instead of
                ' raising an out-of-range value.
                If value < max Then
                    value += 1
                End If

                SetThreadSafeProperty(ProgressBar2, Function() ProgressBar2.Value, value)
            End If
        Else
            SetThreadSafeProperty(ProgressBar1, Function() ProgressBar1.Visible, False)
            SetThreadSafeProperty(ProgressBar2, Function() ProgressBar2.Visible, False)

            'Inizializza progress bar
            SetThreadSafeProperty(ProgressBar2, Function() ProgressBar2.Value, 0)
            SetThreadSafeProperty(ProgressBar1, Function() ProgressBar1.Value, 0)
        End If

    End Sub


    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' ************* codice di collaudo **************
        Dim myCRYP As New clsCripto
        Dim iEnc() As Byte
        Dim myA() As Byte = {&H0, &H0, &H0, &H0} ' key (placeholder)
        Dim myB() As Byte = {&H4A, &H62, &HAF, &H8A} ' InB
        Dim myC() As Byte = {&H8, &H0, &H0, &HD0} ' head dec

        ' ReDim gives 101 zeroed bytes, indices 0 to 100. Only indices 0–18 are filled below, and
        ' the rest stay zero.
        ReDim iEnc(100)
        iEnc(0) = 22 ' &H16 data size
        iEnc(1) = 0 ' &H0
        iEnc(2) = 1
        iEnc(3) = 0
        iEnc(4) = 0
        iEnc(5) = 0
        iEnc(6) = 100

        iEnc(7) = &H43
        iEnc(8) = &HB2
        iEnc(9) = &H79
        iEnc(10) = &HFC
        iEnc(11) = &H67
        iEnc(12) = &HFF
        iEnc(13) = &HEA
        iEnc(14) = &HAB
        iEnc(15) = &HB1
        iEnc(16) = &H34
        iEnc(17) = &H9F
        iEnc(18) = &HC5

        ' Decifra receives the buffer from offset 0, the three 4-byte arrays and the form field
        ' nLabelMix; nothing is read back from it here.
        myCRYP.Decifra(iEnc, 0, myA, myB, nLabelMix, myC)
    End Sub


    Private Sub DisplayOnDgrv_CheckedChanged(sender As Object, e As EventArgs) Handles rbMessage.CheckedChanged, rbEvents.CheckedChanged
        ' While the upload panel is showing, the grid is left untouched.
        If pnlUpLoad.Visible Then Exit Sub

        dgrEv.Visible = True
        ' Rows and columns are both removed, and IniDgr then rebuilds the columns, so switching
        ' views never mixes the layouts of the two lists.
        dgrEv.Rows.Clear()
        dgrEv.Columns.Clear()
        IniDgr()

        ' Switching radio buttons raises CheckedChanged on both of them. The Checked test means
        ' the event for the button being unchecked only clears the grid, while the newly checked
        ' one fills it.
        If sender Is rbEvents Then
            If rbEvents.Checked Then
                ' The first argument to AddItemEvent is False for events and True for messages,
                ' and the call is made only when the matching count is above zero.
                If myEv.gStartEvent > 0 Then AddItemEvent(False, False, &HFF)
            End If
        Else
            If rbMessage.Checked Then
                If myEv.numDisplayMsg > 0 Then AddItemEvent(True, False, &HFF)
            End If
        End If

    End Sub


    Private Sub TimerBlink_Elapsed(sender As Object, e As System.Timers.ElapsedEventArgs)
        ' On each tick the colour swaps between active and #9ACD32; any other starting colour goes
        ' to active first.
        If lblSOS.BackColor = ColorTranslator.FromHtml(active) Then
            lblSOS.BackColor = ColorTranslator.FromHtml("#9ACD32")
        Else
            lblSOS.BackColor = ColorTranslator.FromHtml(active)
        End If
    End Sub


    Private Sub lblSOS_Click(sender As Object, e As EventArgs) Handles lblSOS.Click
        ' Detaching the handler stops the blinking, so the colour set below stays fixed.
        RemoveHandler TimerBlink.Elapsed, AddressOf TimerBlink_Elapsed
        SosClicked = True
        ' With DiagSos False, the label turns #9ACD32 and its tooltip is set; with DiagSos True,
        ' only the colour changes to active.
        If Not ParDOWN.DiagSos Then
            'Assenza SP
            lblSOS.BackColor = ColorTranslator.FromHtml("#9ACD32")
            fWrToolTip(lblSOS, ToolTip1, "Assenza Panico")
        Else
            'Presenza SP
            lblSOS.BackColor = ColorTranslator.FromHtml(active)
        End If
    End Sub


End Class ' *** form
