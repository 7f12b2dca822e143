' Keeps a local archive of device parameters and event logs, and also runs a periodic life
' transmission, fills in default parameter sets and drives several small UI toggles. Parameters
' (ParUP) and events (myEv.memoEv) are turned into XML with XmlSerializer and written through
' clsOleDB into the TabParam and TabEventi tables of MyGPRS.mdb. Reading events back deserializes
' that XML into myEv, after the current buffer has been copied to tmpBufEv. The archive panel
' pnlDB is tagged by lblDB ("P" or "E"), and closing it restores either parameters from tmpPAR or
' events from tmpBufEv. Serial work starts by setting caseStatusIO and then calling SetHandlerIO,
' the same pattern used by the life timer, the raw command sender and the cell scan.
Imports System.IO
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Management
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Xml.XPath

Partial Public Class formBase
    Inherits System.Windows.Forms.Form

    Private Sub tsmSalva_Click(sender As Object, e As EventArgs) Handles tsmSalvaPara.Click


        ' Both the ident and the code are needed because they are passed as the find and cod
        ' values of the stored record; with either empty, nothing is written.
        If lblIdent.Text = "" Or txtCodice.Text = "" Then
            MsgBox("IDENT non definito o CODICE mancante!" & vbCrLf & "Non ci sono parametri da salvare!", MsgBoxStyle.OkOnly, "Info")
            Exit Sub
        End If
        Dim azio As Integer = MsgBox("Vuoi salvare i parametri nel database locale?", MsgBoxStyle.YesNo, "Info")
        ' MsgBox returns a MsgBoxResult, so anything other than Yes, including closing the box,
        ' cancels the save.
        If azio <> vbYes Then Exit Sub

        ' On 4G units the 64 user message texts are blanked before serialization, so the archived
        ' XML carries them empty.
        If Tipo4G Then
            For ij As Integer = 0 To 63
                ParUP.TextUserMessage(ij) = ""
            Next
        End If

        ' The whole ParUP object is serialized to XML text, which becomes the parameter payload of
        ' the database record.
        Dim myXml As New System.IO.StringWriter
        Dim x As New XmlSerializer(ParUP.GetType)
        x.Serialize(myXml, ParUP)

        Dim toolClsOleDB = New clsOleDB
        Dim connDB As String = toolClsOleDB.CreateConnOledb("MyGPRS.mdb")

        nametab = "TabParam"
        Dim lsnr As UInt32 = 0
        Dim find As String = GetThreadSafeProperty(lblIdent, Function() lblIdent.Text)
        Dim cod As String = GetThreadSafeProperty(txtCodice, Function() txtCodice.Text)
        Dim note As String = "0"
        Dim tim As Date = Now.ToString
        Dim ver As String = ParUP.Versione
        Dim memo As String = ""

        ' A record already found by Ident is updated in place, with lsnr passed to the update;
        ' otherwise a new record is inserted.
        If toolClsOleDB.CheckReadRecord(connDB, find, nametab, lsnr, "Ident") Then
            Call toolClsOleDB.UpdateRecordPar(connDB, lsnr, nametab, cod, find, note, tim, ver, myXml.ToString, memo)
        Else
            Call toolClsOleDB.InsertNewRecordParam(connDB, nametab, cod, find, note, tim, ver, myXml.ToString, memo)
        End If
        ReadWriteDB(myGlobal.myDB.SaveParam, "TabParam")

    End Sub


    Private Sub tsmLeggiEventi_Click(sender As Object, e As EventArgs) Handles tsmLeggiEv.Click
        If pnlDB.Visible Then Exit Sub
        dgrEv.Rows.Clear()
        dgrEv.Columns.Clear()
        IniDgr()
        ReadWriteDB(myGlobal.myDB.ReadEvent, "TabEventi")
        ' Removing before adding keeps a single subscription, so repeated clicks do not make
        ' EventFromDB run once per earlier click.
        RemoveHandler evDB.evEventAvailable, AddressOf EventFromDB
        AddHandler evDB.evEventAvailable, AddressOf EventFromDB
    End Sub
    Private Sub EventFromDB(ByRef myData As String, IDdb As String, COD As String, TIM As String)

        ' The current event buffer is copied first so that btnCloseDB can put it back when the
        ' archive view is closed.
        tmpBufEv = myEv.Clone
        ' GetType on a Nothing array would throw, so a one-element array is made just to give the
        ' serializer the element type; Deserialize then replaces it.
        If IsNothing(myEv.memoEv) Then
            ReDim myEv.memoEv(0)
        End If
        Dim myXml As New XmlSerializer(myEv.memoEv.GetType)
        Dim tRead As TextReader = New StringReader(myData)
        myEv.memoEv = myXml.Deserialize(tRead)

        WrWarn("")
        ' "E" tells btnCloseDB that the panel shows events; any value other than "P" takes the
        ' event-restore branch.
        lblDB.Text = "E"

        lblArchivio.Text = "CONSULTAZIONE ARCHIVIO LETTURA EVENTI"
        lblIdentArchivio.Text = IDdb
        lblDataArchivio.Text = TIM
        lblCodeDB.Text = COD
        ' Outside debug mode the copy option is hidden, so closing the panel always takes the
        ' full-restore path.
        If myDEBUG = False Then
            rbCopia.Visible = False
        End If
        pnlDB.Visible = True
        pnlDB.BringToFront()
        pnlUpLoad.Visible = False

        rbEvents.Checked = True
        dgrEv.Visible = True
        Dim n As Integer = myEv.memoEv.Length
        AddItemEvent(False, False, 255)


    End Sub

    Private Sub tsmSalvaEventi_Click(sender As Object, e As EventArgs) Handles tsmSalvaEv.Click

        If lblIdent.Text = "" Or txtCodice.Text = "" Then
            MsgBox("IDENT non definito o CODICE mancante!", MsgBoxStyle.OkOnly, "Info")
            Exit Sub
        End If
        ' Events, unlike parameters, are never looked up by Ident: each save inserts a new record.
        If myEv.memoEv.Length = 0 Then
            MsgBox("NON CI SONO EVENTI DA SALVARE!", MsgBoxStyle.OkOnly, "Info")
            Exit Sub
        End If

        Dim myXml As New System.IO.StringWriter
        Dim x As New XmlSerializer(myEv.memoEv.GetType)
        x.Serialize(myXml, myEv.memoEv)

        Dim toolClsOleDB = New clsOleDB
        Dim connDB As String = toolClsOleDB.CreateConnOledb("MyGPRS.mdb")

        nametab = "TabEventi"
        Dim find As String = GetThreadSafeProperty(lblIdent, Function() lblIdent.Text)
        Dim cod As String = GetThreadSafeProperty(txtCodice, Function() txtCodice.Text)
        Dim tim As Date = Now.ToString
        Dim ver As String = ParUP.Versione
        Dim memo As String = ""

        Call toolClsOleDB.InsertNewRecordEvent(connDB, nametab, cod, find, tim, myXml.ToString, memo)

        ReadWriteDB(myGlobal.myDB.SaveEvent, "TabEventi")

    End Sub
    Private Sub btnCloseDB_Click(sender As Object, e As EventArgs) Handles btnCloseDB.Click
        pnlDB.Visible = False

        ' "P" means the panel shows an archived parameter set; the else branch restores the event
        ' view instead.
        If lblDB.Text = "P" Then
            ' Unless copying is chosen or debug mode is on, ParUP goes back to a full clone of
            ' tmpPAR and the archived values are dropped.
            If Not rbCopia.Checked And Not myDEBUG Then
                ParUP = tmpPAR.Clone
            Else

                ParUP.CodicePeriferica = tmpPAR.CodicePeriferica
                ParUP.AccessPoint = tmpPAR.AccessPoint
                ParUP.Pin = tmpPAR.Pin

                For i As Integer = 0 To 63
                    ' Only inputs whose mode equals ParUP.Wireless get their settings from tmpPAR;
                    ' wired inputs keep the archived values.
                    If ParUP.InputMode(i) = ParUP.Wireless Then
                        ParUP.InputMode(i) = tmpPAR.InputMode(i)
                        ParUP.InputFunction(i) = tmpPAR.InputFunction(i)
                        ParUP.InputFlags(i) = tmpPAR.InputFlags(i)
                        ParUP.InputAnded(i) = tmpPAR.InputAnded(i)
                        ParUP.ZoneName(i) = tmpPAR.ZoneName(i)
                        ParUP.WirelessBattery(i) = tmpPAR.WirelessBattery(i)
                        ParUP.ContactId(i) = tmpPAR.ContactId(i)
                    End If
                Next

                For i As Integer = 0 To 87
                    ParUP.WirelessType(i) = tmpPAR.WirelessType(i)
                    ParUP.WirelessModel(i) = tmpPAR.WirelessModel(i)
                    ParUP.WirelessLink(i) = tmpPAR.WirelessLink(i)

                Next
                For i As Integer = 0 To 31
                    ParUP.IDWireless(i) = tmpPAR.IDWireless(i)
                Next
                ' Version and notes are taken back only when labelVersion shows text.
                If labelVersion.Text <> "" Then
                    ParUP.Versione = tmpPAR.Versione
                    ParUP.NoteVarie = tmpPAR.NoteVarie
                End If
            End If

            DisplayObject(ParUP)

        Else
            dgrEv.Rows.Clear()
            dgrEv.Columns.Clear()
            IniDgr()
            ' This restores the events that EventFromDB copied into tmpBufEv before loading the
            ' archive.
            myEv = tmpBufEv.Clone
            If Not IsNothing(myEv.memoEv) Then
                AddItemEvent(False, False, 255)
            End If
        End If
        WrWarn("")
    End Sub
    Private Sub StartTxRxLife()
        ' If CheckPreliminary fails, no state is changed and the timer is not started.
        If Not CheckPreliminary() Then Exit Sub
        ' State 25 selects the life exchange in the I/O handler, which is armed with the argument
        ' 1000; the timer then repeats it every 20000 ms (20 s).
        caseStatusIO = 25
        SetHandlerIO(1000)
        txtnitem.Text = 1
        TimerLife.Interval = 20000
        TimerLife.Enabled = True
        ' Remove-then-add keeps exactly one Elapsed handler however many times the life is
        ' started.
        RemoveHandler TimerLife.Elapsed, AddressOf TimerLife_Elapsed
        AddHandler TimerLife.Elapsed, AddressOf TimerLife_Elapsed
    End Sub
    Private Sub TimerLife_Elapsed(sender As Object, e As Timers.ElapsedEventArgs)
        caseStatusIO = 25
        ' Elapsed of a System.Timers.Timer may run off the UI thread, so the text box is written
        ' through SetThreadSafeProperty.
        SetThreadSafeProperty(txtnitem, Function() txtnitem.Text, "1")
        DebugTARGET = "TIME"

        caseStatusIO = 25
        TimerLife.Interval = 20000
        SetHandlerIO(1000)
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        DebugTARGET = "TIME"
        StartTxRxLife()


    End Sub
    ''' <summary>
    ''' Stops the life cycle the same way unchecking chkLife does.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        TimerLife.Enabled = False
        RemoveHandler TimerLife.Elapsed, AddressOf TimerLife_Elapsed
    End Sub

    Private Sub chkLife_CheckedChanged(sender As Object, e As EventArgs) Handles chkLife.CheckedChanged
        ' lockCheckBox is set while code changes check boxes, so programmatic changes do not start
        ' or stop the life timer.
        If lockCheckBox Then Exit Sub

        If chkLife.Checked Then
            DebugTARGET = "TIME"
            StartTxRxLife()
        Else
            TimerLife.Enabled = False
            RemoveHandler TimerLife.Elapsed, AddressOf TimerLife_Elapsed
        End If

    End Sub

    Private Sub btnViewID3_Click(sender As Object, e As EventArgs) Handles btnViewID3.Click

        ' pnlId3 is moved into Panel5 and placed at pnlStatusZone's position, so it takes that
        ' panel's place on screen.
        pnlId3.Parent = Panel5
        pnlId3.Top = pnlStatusZone.Top
        pnlId3.Left = pnlStatusZone.Left
        pnlId3.Visible = True
        pnlStatusZone.Visible = False

        pnlId3.BringToFront()
        pnlStatusZone.BringToFront()

        btnCloseId3.Visible = True
        btnCloseId3.BringToFront()

    End Sub

    Private Sub btnCloseId3_Click(sender As Object, e As EventArgs) Handles btnCloseId3.Click
        pnlId3.Visible = False
        pnlStatusZone.Visible = True
        ' Showing the status panel again and bringing btnViewID3 forward undoes btnViewID3_Click.
        pnlStatusZone.BringToFront()
        btnViewID3.Visible = True
        btnViewID3.BringToFront()

    End Sub


    ''' <summary>
    ''' Owner-draw painter for a tab header: the selected tab gets a light blue background, the
    ''' others dark gray, and all titles are drawn black and centred.
    ''' </summary>
    Public Sub TabControlColor(ByVal TabCntrl As TabControl, ByVal ee As DrawItemEventArgs)

        Dim g As Graphics = ee.Graphics
        Dim tp As TabPage = TabCntrl.TabPages(ee.Index)
        Dim br As Brush
        Dim sf As New StringFormat
        Dim strTitle As String = tp.Text
        ' The text rectangle starts 2 px lower and is 2 px shorter than the tab bounds, pushing
        ' the title down slightly.
        Dim r As New RectangleF(ee.Bounds.X, ee.Bounds.Y + 2, ee.Bounds.Width, ee.Bounds.Height - 2)
        Dim BackBrushSelected As Brush = New SolidBrush(Color.Black)
        Dim BackBrushUnSelected As Brush = New SolidBrush(Color.LightBlue)

        sf.Alignment = StringAlignment.Center
        If TabCntrl.SelectedIndex = ee.Index Then
            br = BackBrushUnSelected
            g.FillRectangle(br, ee.Bounds)
            br = BackBrushSelected
            g.DrawString(strTitle, TabCntrl.Font, br, r, sf)
        Else
            br = New SolidBrush(Color.DarkGray)
            g.FillRectangle(br, ee.Bounds)
            br.Dispose()
            br = New SolidBrush(Color.Black)
            g.DrawString(strTitle, TabCntrl.Font, br, r, sf)
            br.Dispose()
        End If
        ' All brushes and the StringFormat are created per call, so they are disposed here to
        ' release GDI resources on every repaint.
        BackBrushSelected.Dispose()
        BackBrushUnSelected.Dispose()
        sf.Dispose()
    End Sub

    Private Sub TabControl1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles TabControl1.DrawItem, TabControl2.DrawItem
        ' sender is passed straight on as a TabControl, which holds because this handler is wired
        ' only to TabControl1 and TabControl2.
        TabControlColor(sender, e)

    End Sub

    Private Sub btnAskSms_Click(sender As Object, e As EventArgs) Handles btnAskSms.Click
        Ask_SMS = True
    End Sub
    Private Sub chkLanAlwaysOn_CheckedChanged(sender As Object, e As EventArgs) Handles chkLanAlwaysOn.CheckedChanged
        If lockCheckBox Then Exit Sub


        ' Always-on LAN turns off the no-data and max-data timers (both set to "0") and enables
        ' the keep-alive instead.
        If chkLanAlwaysOn.Checked Then
            Label30.Enabled = False             ' NoLanDat
            Label31.Enabled = False             ' MaxLanData
            txtNoLanData.Enabled = False
            txtNoLanData.Text = "0"
            txtMaxLanData.Enabled = False
            txtMaxLanData.Text = "0"
            txtLanKeepAlive.Enabled = True
            Label29.Enabled = True

            ' An empty or zero keep-alive would be meaningless when always on, so it defaults to
            ' 60.
            If txtLanKeepAlive.Text = "0" Or txtLanKeepAlive.Text = "" Then
                txtLanKeepAlive.Text = "60"
            End If
        Else
            ' Leaving always-on restores both data timers to 180 and clears and disables the
            ' keep-alive.
            Label30.Enabled = True
            Label31.Enabled = True
            Label29.Enabled = False
            txtNoLanData.Enabled = True
            txtNoLanData.Text = "180"
            txtMaxLanData.Enabled = True
            txtMaxLanData.Text = "180"
            txtLanKeepAlive.Text = 0
            txtLanKeepAlive.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Fills ParUP with a default test set: common values first, then network, tamper, beacon and
    ''' mode fields by TypeInit (1 = PERSEO, 2 = ID3; any other value sets only the common part),
    ''' and finally refreshes the display.
    ''' </summary>
    Public Sub WriteParCollaudo(TypeInit As Byte)
        Dim Param = ParUP
        ' Strings are initialised first so that the fields below only override what they set.
        InitStringsParam(ParUP)
        Param.CodicePeriferica = 1

        For i As Integer = 0 To Param.nTelServer - 1
            Param.fTxSms(i) = False
            Param.fTxDati(i) = False
            Param.fTxFonia(i) = False
            Param.fTxFax(i) = False
        Next
        Param.timWaitResponce = 22
        Param.timWaitRetry = 70

        Param.timMaxConnection(0) = 300
        Param.timMaxConnection(1) = 300
        Param.timMaxConnection(2) = 300
        Param.timSurviveDevice(0) = 30
        Param.timSurviveDevice(1) = 60
        Param.timSurviveDevice(2) = 0
        Param.timSurviveDevice(3) = 0

        Param.NumeroRetryDial = 2
        Param.timIntervalDial = 10

        Param.timSurviveRing = 0
        Param.timSurviveWireless = 60
        Param.NumFaultSurvive = 3
        Param.NumCicliAutoEsclusione = 20

        Param.InstallFlag = 0
        Param.UserVoiceFlag = 0

        For i = 0 To Param.maxUsers - 1
            Param.enabAreaA(i) = True
            Param.enabAreaB(i) = True
            Param.enabAreaC(i) = True
        Next
        Param.waitCMMd = 60
        Param.FlagsNotify = 24625
        Param.timFiltraRete = 3

        Param.sogliaBattSCarica = 110
        Param.sogliaBattMorta = 106
        Param.DutyCicleBatt = 10
        Param.CycleTestBatt = 120
        Param.timOffGsm = 12
        Param.maxSmsToServer = 2
        Param.windowSmsToServer = 240
        Param.ID3mode = True
        Param.timQueue(0) = 0
        Param.timQueue(1) = 300
        Param.timQueue(2) = 20

        Param.ListenPriority = True
        Param.retryCallGprs = 3
        Param.TxDiagnostiche = Param.mkTxRiserva

        'ingressi

        For i As Integer = 0 To 63
            Param.InputAnded(i) = 0
            Param.InputFlags(i) = 0
            Param.ContactId(i) = 130            ' Intrusione
            Param.maskAreaA(i) = 1
            Param.maskAreaB(i) = 1
            Param.maskAreaC(i) = 1

            Param.maskAreaA(i) = 1
            Param.maskAreaB(i) = 1
            Param.maskAreaC(i) = 1

            ' And binds tighter than Or, so this clears the supervision, DinDOn and external-siren
            ' bits and then sets the restore and appearance bits; since InputFlags was just
            ' zeroed, every input ends with mkTxRipristino Or mkTxComparsa.
            Param.InputFlags(i) = (Param.InputFlags(i) And Not (Param.mkSupevision Or Param.mkDinDOn Or Param.mkGoSirenExt) Or Param.mkTxRipristino Or Param.mkTxComparsa)
        Next
        For i As Integer = 0 To 87
            Param.WirelessType(i) = 0
            Param.WirelessModel(i) = 0
            Param.WirelessLink(i).b1 = 0
            Param.WirelessLink(i).b2 = 0
            Param.WirelessLink(i).b3 = 0
            Param.WirelessLink(i).b4 = 0
            Param.WirelessLink(i).b5 = 0
            Param.IDWireless(i) = 0
        Next

        ' Inputs 0-15 get mode and function 1 with no filter; inputs 16-63 are set to mode 0 with
        ' an off-filter of 5.
        For i As Integer = 0 To 15
            Param.InputMode(i) = 1
            Param.InputFunction(i) = 1
            Param.timFiltraOff(i) = 0
            Param.timFiltraOn(i) = 0
        Next
        For i As Integer = 16 To 63
            Param.InputMode(i) = 0
            Param.InputFunction(i) = 0
            Param.timFiltraOff(i) = 5
            Param.timFiltraOn(i) = 0

        Next
        ' Uscite
        For i As Integer = 0 To 31
            Param.TipoUscite(i) = 2
            Param.outputFunction(i) = 0
            Param.timOutImpulse(i) = 0
        Next

        ' Butt00ons
        For i As Integer = 0 To 15
            ' Buttons map to 1-based inputs: button 0 to input 1, button 15 to input 16.
            Param.mapInputForId3(i) = i + 1
        Next

        Param.timEntry = 0
        Param.timExit = 0
        Param.timSirena = 0
        Param.timPausa = 0
        Param.Cicli = 0
        Param.Buzzer = 1
        Param.Sirena = 8

        Param.MaxSmsUsers4H = 1
        Param.MaxSmsUsers24H = 2
        Param.MaxSmsUsers30G = 10

        For i As Integer = 0 To 7
            Param.UserSmsPhone(i) = GlobalParam.DEFAULTSTRING
        Next
        Param.UserVoicePhone(0) = GlobalParam.DEFAULTSTRING
        Param.UserVoicePhone(1) = GlobalParam.DEFAULTSTRING

        Param.FrequencySwitch = 10
        Param.GprsEnabled = True

        ' PERSEO keeps beacons at 60 and 180 and only reset and modem enable in SelectVector.
        If TypeInit = 1 Then
            'PERSEO
            Param.IpServer(0) = GlobalParam.DEFAULTSTRING
            Param.AccessPoint = GlobalParam.DEFAULTSTRING
            Param.PortServer(0) = GlobalParam.DEFAULTSTRING
            Param.ListenPort(0) = GlobalParam.DEFAULTSTRING
            Param.TamperMode = 1
            Param.TamperFlag = 49152
            Param.RadioFaro(0) = 60
            Param.RadioFaro(1) = 180
            Param.RadioFaro(2) = 0

            Param.SelectVector = Param.mkResetModem Or Param.mkAbilitaMODEM

        ElseIf TypeInit = 2 Then
            'ID3
            Param.IpServer(0) = GlobalParam.DEFAULTSTRING
            Param.AccessPoint = GlobalParam.DEFAULTSTRING
            Param.PortServer(0) = GlobalParam.DEFAULTSTRING
            Param.ListenPort(0) = GlobalParam.DEFAULTSTRING
            Param.TamperMode = 1

            Param.TamperFlag = 49152
            Param.RadioFaro(0) = 45
            Param.RadioFaro(1) = 45
            Param.RadioFaro(2) = 0

            Param.timSurviveDevice(0) = 60
            Param.timSurviveDevice(1) = 60

            Param.SelectVector = Param.mkResetModem Or Param.mkAbilitaMODEM Or Param.mkTCP Or Param.mkProtoPerseo

        End If
        Param = Nothing
        DisplayObject(ParUP)

    End Sub

    Private Sub btnDefault_Click(sender As Object, e As EventArgs) Handles txtPack.Click, SetDefaultToolStripMenuItem.Click
        Dim TypeDefault As Integer = 0
        If rbID3X.Checked Then
        End If
        ' TypeDefault ends as 1 only when cmbCentrale has index 1; any other index, e.g. 0, gives
        ' 2 and loads the ID3 defaults.
        TypeDefault = 1
        If cmbCentrale.SelectedIndex <> 1 Then
            TypeDefault = 2
        End If
        WriteParCollaudo(TypeDefault)
        WrWarn("PARAMETRI DI Default")
    End Sub

    Private Sub btnInfoAPN_Click(sender As Object, e As EventArgs) Handles btnInfoApn.Click
        Dim DialogOP = New Dialog3
        DialogOP.ShowDialog()
        DialogOP.Dispose()

    End Sub

    Private Sub txtMyPassword_TextChange(sender As Object, e As EventArgs) Handles txtMyPassword.MouseDoubleClick
        ' Runs on double-click: if the box holds one of three fixed strings, debug mode is
        ' switched on, hidden modem, LAN, GPRS and IoT controls are enabled, and the PERSEO
        ' defaults are loaded.
        If txtMyPassword.Text = "<DEBUG_PASSWORD_1>" Or txtMyPassword.Text = "<DEBUG_PASSWORD_2>" Or txtMyPassword.Text = "<DEBUG_PASSWORD_3>" Then
            myDEBUG = True
            MaskDebug = False
            MaskDataLog = False
            gbMODEM.Visible = True
            Panel31.Enabled = True
            gpbxLan.Enabled = True
            gpbxGprs.Enabled = True
            ViewIoT = True
            gbiOT.Visible = True


            txtAccountIOT.Enabled = True
            gbiOT.BringToFront()
            btnSollecito.Enabled = True
            btnAskSms.Enabled = True
            ' The tab opened depends on chkCentrale: 3 when checked, otherwise 1.
            If chkCentrale.Checked Then
                SetTabPage(3)
            Else
                SetTabPage(1)
            End If
            WriteParCollaudo(1)
            DisplayObject(ParUP)

            lblCommunication.SendToBack()
            rbTamperOpen.Enabled = True

            txtMaxDay.ReadOnly = False
            tsmnu_openMonitor.Enabled = True
            gbMODEM.Visible = True
            chkDeregistrato.Visible = True
            GroupBox9.Enabled = True
            SistemaTabDisplay(True)
        End If

        ' The box is cleared on every double-click, whether or not the text matched.
        txtMyPassword.Text = ""
    End Sub

    Private Sub btnAlert_Click(sender As Object, e As EventArgs) Handles btnAlert.Click
        Dim DialogOP = New Dialog2
        DialogOP.ShowDialog()
        DialogOP.Dispose()
    End Sub

    Private Sub btnLog_Click(sender As Object, e As EventArgs) Handles btnLogOn.Click, btnLogOff.Click
        ' One handler serves both buttons; sender picks close or open, and BringToFront puts the
        ' opposite button on top for the next click.
        If sender Is btnLogOff Then
            ' Closing a monitor form that is already disposed would throw, so it is checked first.
            If Not evMonitor.IsDisposed Then
                evMonitor.Close()
            End If
            btnLogOn.BringToFront()
        Else
            RunMonitor()
            btnLogOff.BringToFront()
        End If
    End Sub

    Private Sub btnReduce_Click(sender As Object, e As EventArgs) Handles btnReduce.Click, btnExpand.Click
        ' Both buttons toggle the same flag; afterwards only the button for the opposite action
        ' stays visible.
        FullSize = Not FullSize
        InitClientSize(FullSize)
        If Not FullSize Then
            btnReduce.Visible = False
            btnExpand.Visible = True
        Else
            btnReduce.Visible = True
            btnExpand.Visible = False
        End If
    End Sub

    Private Sub btnCloseCom_Click(sender As Object, e As EventArgs) Handles btnCloseCom.Click
        ChiudiCOM(False)
    End Sub


    Private Sub btnSetTranspGsm_Click(sender As Object, e As EventArgs) Handles btnSetTranspGsm.Click
        ' These fields select transparent GSM mode (V1 = 1); btnSetTranspIOT sets the same fields
        ' with V1 = 2.
        txtTarget.Text = "@xx@"
        txtix.Text = "0"
        txtnitem.Text = "1"
        txtV1.Text = "1"
        txtlng.Text = "1"

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim temp As String = TextBox3.Text + vbCrLf
        ' Receiving is unlocked and the I/O handler armed with 10000 before the line is written,
        ' so a reply can be handled.
        myUsb.LockReceive = False
        SetHandlerIO(10000)

        myUsb.WriteLine(SerialPortLocal, temp)
    End Sub

    Private Sub btnSetTranspIOT_Click(sender As Object, e As EventArgs) Handles btnSetTranspIOT.Click
        txtTarget.Text = "@xx@"
        txtix.Text = "0"
        txtnitem.Text = "1"
        txtV1.Text = "2"
        txtlng.Text = "1"
    End Sub

    Private Sub rbOne_CheckedChanged(sender As Object, e As EventArgs) Handles rbSilver.CheckedChanged, rbOne.CheckedChanged, rbPlatinum.CheckedChanged, rbGold.CheckedChanged
        If lockCheckBox Then Exit Sub
        ' Holding lockCheckBox stops radio button changes made here from running this handler
        ' again.
        lockCheckBox = True
        If sender Is rbOne Then
            If rbOne.Checked Then
            End If

        ElseIf sender Is rbSilver Then
            If rbSilver.Checked Then
            End If
        ElseIf sender Is rbGold Then
            If rbGold.Checked Then

            End If
        Else
            If rbPlatinum.Checked Then
            End If
        End If
        ' Whichever button raised the event, txtMaxDay ends at 140.
        txtMaxDay.Text = 140
        lockCheckBox = False

    End Sub

    Private Sub btnCellScan_Click(sender As Object, e As EventArgs) Handles btnCellScan.Click

        ' A scan needs the board parameters already read and a live USB link; otherwise only a
        ' warning is shown.
        If Not readDone Then
            lbl_Warning.Text = "PRIMA LEGGERE I PARAMETRI DELLA SCHEDA!"
            Exit Sub
        End If
        If Not connected Then
            lbl_Warning.Text = "NESSUNA CONNESSIONE USB!"
            Exit Sub
        End If
        pnlEvent.Visible = False
        pnlUpLoad.Visible = False
        pnlTestIoT.Visible = False

        pnlCell.Visible = True

        txtRispAT.Text = "CLICK SU START 23..25 SECONDI DOPO IL RESET DELLA SCHEDA" & vbCrLf
        txtAT.Text = ""

        ' If transparent mode is not yet active, the same target fields as btnSetTranspGsm are
        ' prepared; if it is, the grid and reply box are only cleared.
        If Not GSMTRANSPARENTON Then

            dgrEv.Visible = False
            DataGridView1.Visible = True

            pnlScan.Visible = True
            Label11.Text = "MODEM IN MODO TRASPARENTE"
            TextScan = ""
            makeGsmTRANSPARENT = False

            txtTarget.Text = "@xx@"
            txtix.Text = "0"
            txtnitem.Text = "1"
            txtV1.Text = "1"
            txtlng.Text = "1"
            ' InStr returns the match position, so any nonzero result shows the new-scan button,
            ' which is offered only for SIM800F modules.
            If InStr(1, tipomicro, "SIM800F") Then
                btnNewSCan.Visible = True
            Else
                btnNewSCan.Visible = False
            End If
            DataGridView1.Rows.Clear()
            pnlSelectService.Enabled = False
            btnWT.Enabled = True
        Else
            DataGridView1.Visible = True

            pnlScan.Visible = True
            WrWarn("")
            Label11.Text = "MODEM IN MODO TRASPARENTE"

            DataGridView1.Rows.Clear()
            pnlSelectService.Enabled = False
            txtRispAT.Text = ""
        End If

    End Sub
    Private Sub EnabDisabScan(enab As Boolean)
        ' SetThreadSafeProperty lets the enable state be changed from threads other than the UI
        ' thread.
        SetThreadSafeProperty(gpbxSpecial, Function() gpbxSpecial.Enabled, enab)
    End Sub
    Private Sub btnNewSCan_Click(sender As Object, e As EventArgs) Handles btnNewSCan.Click
        WrWarn("")
        If Not CheckPreliminary() Then Exit Sub
        If Not connected Then Exit Sub
        ' The new scan needs transparent GSM mode already on; this handler does not turn it on.
        If Not GSMTRANSPARENTON Then
            WrWarn("Funzione di test gsm terminata o non disponibile")

            Exit Sub
        End If
        TextScan = ""
        ' State 106 runs the cell scan; the grid is rebuilt and cleared before the handler is
        ' armed with 18000.
        caseStatusIO = 106
        InitdgCelle()
        DataGridView1.Rows.Clear()
        SetHandlerIO(18000)
        WrWarn("Invio Comando AT" & vbCrLf & "...attendere...")
        txtRispAT.Text = "..wait.." & vbCrLf
    End Sub
End Class
