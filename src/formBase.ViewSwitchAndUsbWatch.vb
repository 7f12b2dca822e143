' Handles four jobs for the main form: retrying a firmware upload block after a timeout, switching
' the view between the home-centre panel and the plain inputs view, switching the communication
' protocol between the TCP-side and UDP-side choices, and watching for USB device changes through
' WMI. The upload retry drives the caseStatusUpLoad state machine and re-enters it by raising
' evIOUpLoad. The view and protocol switches rewrite bits of ParUP.SelectVector, re-enable groups
' of controls and may restart the IO thread through caseStatusIO and SetHandlerIO. They share
' lockCheckBox and startup, which keep checkbox handlers from acting on changes made by code. The
' USB path starts one ManagementEventWatcher, whose arrival and removal events both lead to
' DeviceConnected.
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Net
Imports System.Net.Sockets
Imports System.Management

Partial Public Class formBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Escalates in three steps using the flags ProvaRetryPkt and ProvaRetryPkt2: first timeout
    ''' gives retry 1, second gives retry 2, any later one is treated as a black-out. In every step
    ''' the resend state depends on whether the upload was waiting in upAckBlk (resend with
    ''' upSendBlk) or not (resend with upRemSendBlk). Neither flag is cleared here, so the caller
    ''' must reset both before each new block, or the third branch is taken at once.
    ''' </summary>
    Private Sub CheckTipoTimeOut(ByRef buf() As Byte, ByVal vectused As myGlobal.Vector, ByVal mgOffs As Integer, _
                                 ByVal IPEndpoint As IPEndPoint, ByVal sessID As Integer)
        ' Both flags false: this is the first timeout for the current block.
        If (Not ProvaRetryPkt) And (Not ProvaRetryPkt2) Then
            ProvaRetryPkt = True
            SetThreadSafeProperty(Of String)(lblDebug, Function() lblDebug.Text, "RETRY-1 BLK:  " & Me.ContaBlocchi.ToString)

            If caseStatusUpLoad = myGlobal.stUp.upAckBlk Then
                caseStatusUpLoad = myGlobal.stUp.upSendBlk ' rinizio il blocco
                vectused = myGlobal.Vector.usb
            Else
                caseStatusUpLoad = myGlobal.stUp.upRemSendBlk ' rinizio il blocco
                vectused = myGlobal.Vector.web
            End If
            ' caseStatusUpLoad is saved around CloseUpLoadFW and restored afterwards, so the
            ' resend state chosen above is the one the next upload step sees, whatever the close
            ' step leaves in the field.
            Dim saveStatus As Integer = caseStatusUpLoad
            CloseUpLoadFW()
            caseStatusUpLoad = saveStatus
            ' Raising evIOUpLoad with a Nothing buffer re-enters the upload handler, which then
            ' acts on the state set above.
            RaiseEvent evIOUpLoad(Nothing, mgOffs, IPEndpoint, sessID)
        ElseIf Not ProvaRetryPkt2 Then
            ProvaRetryPkt2 = True
            SetThreadSafeProperty(Of String)(lblDebug, Function() lblDebug.Text, "RETRY-2 BLK: " & Me.ContaBlocchi.ToString)
            If caseStatusUpLoad = myGlobal.stUp.upAckBlk Then
                caseStatusUpLoad = myGlobal.stUp.upSendBlk ' rinizio il blocco
                vectused = myGlobal.Vector.usb
            Else
                caseStatusUpLoad = myGlobal.stUp.upRemSendBlk ' rinizio il blocco
                vectused = myGlobal.Vector.web
            End If
            Dim saveStatus As Integer = caseStatusUpLoad
            CloseUpLoadFW()
            caseStatusUpLoad = saveStatus
            RaiseEvent evIOUpLoad(Nothing, mgOffs, IPEndpoint, sessID)
        Else ' BLACK-OUT: non devo cancellare nulla pk ho spento la centrale
            If caseStatusUpLoad = myGlobal.stUp.upAckBlk Then
                vectused = myGlobal.Vector.usb
            Else
                vectused = myGlobal.Vector.web
            End If

            ' If nxtAddRom has reached SizeFileRead, every block has been sent and only the
            ' closing step upRemSendX is left. Otherwise the upload moves past the block with no
            ' ack: ixAddRom takes nxtAddRom and sending restarts from there.
            If Me.nxtAddRom >= Me.SizeFileRead Then
                Me.caseStatusUpLoad = myGlobal.stUp.upRemSendX 'cancello ultimo blocco
            Else
                ' The block number shown is one less than the counter; for example, ContaBlocchi
                ' 12 is shown as block 11.
                SetThreadSafeProperty(Of String)(lblDebug, Function() lblDebug.Text, "SIMULA OK BLK: " & (Me.ContaBlocchi - 1).ToString)
                ixAddRom = nxtAddRom
                caseStatusUpLoad = myGlobal.stUp.upRemSendBlk ' rinizio il blocco
                ' Steps the progress bar by hand because the skipped block never gets an ack to
                ' step it.
                OnOffProgressBar(True, 1) ' forzo un step progress bar avanti
            End If
            Dim saveStatus As Integer = caseStatusUpLoad
            CloseUpLoadFW()
            caseStatusUpLoad = saveStatus
            RaiseEvent evIOUpLoad(Nothing, mgOffs, IPEndpoint, sessID)
        End If

    End Sub


    ''' <summary>
    ''' Re-parents panels for the current mode, then picks the first tab. With chk set, pnlLearn
    ''' moves onto pnlUser at Panel6's spot. With Collaudo set, the area, icon, zone, area-command
    ''' and output panels move into pnlCollaudo at positions saved earlier in the posPnl fields, and
    ''' the panels they replace are hidden.
    ''' </summary>
    Private Sub SistemaTabIni(ByVal chk As Boolean)
        If chk Then
            pnlLearn.Parent = pnlUser
            pnlLearn.Top = Panel6.Top
            pnlLearn.Left = Panel6.Left
            pnlLearn.BringToFront()
        End If

        If Collaudo Then
            lockCheckBox = True
            lockCheckBox = False
            TabPage9.Text = " COLLAUDO"
            pnlCollaudo.Parent = pnlTest
            Panel4.Visible = False
            pnlSirene.Visible = False
            Panel11.Visible = False
            pnlCollaudo.Top = 2
            pnlCollaudo.Left = 4


            Panel7.Parent = pnlCollaudo
            Panel16.Parent = pnlCollaudo
            Panel5.Parent = pnlCollaudo
            pnlComandoAree.Parent = pnlCollaudo
            pnlOut.Parent = pnlCollaudo

            ' Positions come from the posPnl fields, so those fields must already hold the layout
            ' before this runs.
            Panel7.Top = posPnlAree.Top
            Panel7.Left = posPnlAree.Left
            Panel16.Top = posPnlIcon.Top
            Panel16.Left = posPnlIcon.Left
            Panel5.Top = posPnlZone.Top
            Panel5.Left = posPnlZone.Left
            pnlComandoAree.Top = posPnlComAree.Top
            pnlComandoAree.Left = posPnlComAree.Left
            pnlOut.Top = posPnlOutput.Top
            pnlOut.Left = posPnlOutput.Left
        End If

        ' The start tab is 3 when chkCentrale is checked, 11 when tipomicro contains "A7670", and
        ' 1 otherwise.
        If chkCentrale.Checked Then
            SetTabPage(3) ' parto da Home
        Else
            ' InStr returns a 1-based position or 0, and VB treats any nonzero result as True.
            If InStr(1, tipomicro, "A7670") Then
                SetTabPage(11) ' parto da Server
            Else
                SetTabPage(1) ' parto da Info
            End If
        End If
    End Sub

    ''' <summary>
    ''' When called from a worker thread, the form's Invoke runs this same method again on the UI
    ''' thread, where InvokeRequired is False and the action finally runs.
    ''' </summary>
    Sub InvokeIfRequired(ByVal SetTabPage As Action, ByVal val As Integer)
        If Me.InvokeRequired Then
            Me.Invoke(Sub() InvokeIfRequired(SetTabPage, val))
        Else
            SetTabPage.Invoke()
        End If
    End Sub
    ''' <summary>
    ''' A call from another thread re-enters through SwitchHomeDelegate, so the body below only runs
    ''' on the UI thread. The body rebuilds ParUP as a clone of ParDOWN and keeps only ID3mode and
    ''' the mkProtoPerseo bit from the old ParUP. It then sets up the controls for the checked or
    ''' unchecked view and redraws everything from ParUP.
    ''' </summary>
    Private Sub SwitchHome()
        If InvokeRequired Then
            Dim d As New SwitchHomeDelegate(AddressOf SwitchHome)
            Invoke(d)
        Else
            Dim id3t As Boolean = ParUP.ID3mode
            Dim saveSel As Byte = ParUP.SelectVector
            ' saveLan keeps only the mkProtoPerseo bit of the old SelectVector. It is taken before
            ' the clone, which overwrites ParUP.
            Dim saveLan As Byte = saveSel And ParUP.mkProtoPerseo
            ParUP = CType(ParDOWN.Clone, MyParam)
            ParUP.ID3mode = id3t
            ' If the old value had the Perseo bit, the bit is ORed back into the cloned
            ' SelectVector, so the protocol choice survives the reset from ParDOWN.
            If CBool(saveLan And ParUP.mkProtoPerseo) Then
                ParUP.SelectVector = ParUP.SelectVector Or saveLan
            Else
                ParUP.SelectVector = ParUP.SelectVector And (Not saveLan)
            End If
            ' Home-centre view: turns on 16-input mode both on the checkbox and as the mkSedici
            ' bit in FlagsNotify. The expansion group is disabled when GlobNoEspansione is set.
            If chkCentrale.Checked Then
                CentraleDiAllarme = True
                chkTx16Ingressi.Checked = True
                ParUP.FlagsNotify = ParUP.FlagsNotify Or ParUP.mkSedici
                If GlobNoEspansione Then
                    lockCheckBox = True
                    chkNOExp2.Checked = True
                    GroupBox18.Enabled = False
                Else
                    lockCheckBox = False
                    chkNOExp2.Checked = False
                    GroupBox18.Enabled = True
                End If
                ' pnlId3 takes pnlStatusZone's spot inside Panel5, and pnlStatusZone is hidden.
                pnlId3.Parent = Panel5
                pnlId3.Top = pnlStatusZone.Top
                pnlId3.Left = pnlStatusZone.Left
                pnlId3.Visible = True
                pnlStatusZone.Visible = False
                pnlId3.BringToFront()
                pnlStatusZone.BringToFront()
                btnCloseId3.Visible = True
                Me.SetTabPage(3) ' parto da Home
            Else
                ' Inputs view: starts from the Info tab, resets the inputs to their defaults, then
                ' runs UnoUno.
                CentraleDiAllarme = False
                Me.SetTabPage(1) ' parto da Info
                If GlobNoEspansione Then
                    lockCheckBox = True
                    chkNOExp1.Checked = True
                Else
                    lockCheckBox = False
                    chkNOExp1.Checked = False
                End If
                SetDefaultIngressi() 'azzero tutto
                UnoUno() ' preparo cfFissato
            End If
            ' If parameters were already read, they came from the other view, so the user is asked
            ' to read them again.
            If Me.readDone Then
                WrWarn("Cambio modalità di programmazione. Rileggere i parametri per sicurezza.")
            Else
                If chkCentrale.Checked Then
                    WrWarn("Vista impianto come ""CENTRALE HOME"" ")
                Else
                    WrWarn("Vista impianto con ""INGRESSI"" normali e ""CENTRALINA Light""")
                End If
            End If

            ' Must come last so the controls show the ParUP rebuilt above.
            DisplayObject(ParUP)
        End If

    End Sub


    ''' <summary>
    ''' Acts only on a change by the user. During startup, or while lockCheckBox is set, the view is
    ''' not switched.
    ''' </summary>
    Private Sub chkCentrale_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCentrale.CheckedChanged
        lbl_Warning.BackColor = memocolor
        If startup = False And lockCheckBox = False Then
            pnlSERVER.Visible = False
            SwitchHome()
        End If
    End Sub
    ''' <summary>
    ''' Takes the index of the selected option instead of event arguments. Indexes 0 and 2 apply the
    ''' TCP-side setup; any other index changes only chkCentrale.Enabled and releases the lock.
    ''' Nothing runs while lockCheckBox or startup is set.
    ''' </summary>
    Private Sub rbTCP_CheckedChanged(ByVal icen As Integer)

        If lockCheckBox Then Exit Sub
        If startup Then Exit Sub
        If Tipo4G = False Then chkCentrale.Enabled = True
        If icen = 0 Or icen = 2 Then
            GroupBox3.Enabled = True
            rbT.Checked = True
            rbU.Checked = False
            'BOX DUNIALINK
            SetThreadSafeProperty(Of Boolean)(gpbxToDunia, Function() gpbxToDunia.Enabled, True)
            SetThreadSafeProperty(Of Boolean)(gpbxToPerseo, Function() gpbxToPerseo.Enabled, False)
            chkMaskTamper.Enabled = False
            btnAskSms.Enabled = False
            'rimuovo bit verifica
            ParUP.SelectVector = ParUP.SelectVector And (Not ParUP.mkTCP)
            ParUP.SelectVector = ParUP.SelectVector And (Not ParUP.mkProtoPerseo)
            If icen = 0 Then
                rbID3.Checked = True
                pnlStartx.Visible = False
            End If
            ' With index 0, rbID3 has just been checked, so DisplayCentrale gets False; with index
            ' 2 the result depends on rbID3's current state.
            If rbID3.Checked = False Then
                DisplayCentrale(True)
            Else
                DisplayCentrale(False)
            End If

            SetThreadSafeProperty(Of Boolean)(chkLanAlwaysOn, Function() chkLanAlwaysOn.Enabled, True)
            SetThreadSafeProperty(Of Boolean)(chkGprsAlwaysOn, Function() chkGprsAlwaysOn.Enabled, True)

            ' The keep-alive label is enabled only when RadioFaro(1) already holds a nonzero
            ' period.
            If ParUP.RadioFaro(1) > 0 Then SetThreadSafeProperty(Of Boolean)(lblKeep, Function() lblKeep.Enabled, True)
            mySetMethod(Of String)(lblKeep, "Text", "Trasmissione di Mantenimento Connessione [sec]")

            SetThreadSafeProperty(Of Boolean)(Label29, Function() Label29.Enabled, True)
            SetThreadSafeProperty(Of Boolean)(txtLanKeepAlive, Function() txtLanKeepAlive.Enabled, True)
            SetThreadSafeProperty(Of Boolean)(txtGprsKeepAlive, Function() txtGprsKeepAlive.Enabled, True)
            SetThreadSafeProperty(Of Boolean)(Label35, Function() Label35.Enabled, True)
            SetThreadSafeProperty(Of Boolean)(txtSopLan, Function() txtSopLan.Enabled, True)
            SetThreadSafeProperty(Of Boolean)(Label34, Function() Label34.Enabled, True)
            SetThreadSafeProperty(Of Boolean)(txtSopGprs, Function() txtSopGprs.Enabled, True)
            SetThreadSafeProperty(Of Boolean)(lblMaxExchange, Function() lblMaxExchange.Enabled, True)
            SetThreadSafeProperty(Of Boolean)(txtMaxGprsData, Function() txtMaxGprsData.Enabled, True)

            If WebSelect = False Then
                If Me.readDone Then
                    WrWarn("Cambio di protocollo." & vbCrLf & _
                           "Ripetere la procedura di <Sync>, eseguire la <Scrivi> dei parametri per" & vbCrLf & _
                           "confermare la nuova impostazione ed effettuare una <Leggi> generale")
                Else
                    WrWarn("Cambio di protocollo." & vbCrLf & _
                           "Ripetere la procedura di <Sync> ed eseguire la <Scrivi> dei" & vbCrLf & _
                           "parametri per confermare la nuova impostazione")
                End If
                ' For a local link, index 0 restarts the IO thread cycle: startCase becomes
                ' UInt16.MaxValue, caseStatusIO starts at its first pass, and the handler runs
                ' every 3000 before moving to state 15. If the form is still starting or not
                ' connected, the user is told to connect by USB instead.
                If startup = False And connected Then
                    If icen = 0 Then
                        ParUP.startCase = UInt16.MaxValue
                        Me.caseStatusIO = 1 ' primo giro
                        Me.SetHandlerIO(3000) ' impostazione default - usato per far partire la frequenza di lavoro del THREAD
                        nxtStatusIO = 15
                    End If
                Else
                    WrWarn("Centrale Operativa ""DuniaLink""" & vbCrLf & _
                           "Click su <Connessione USB>")
                End If
            End If

            ' For a remote link, the message depends on btnWrite.Enabled. When writing is
            ' possible, the user gets the steps for the switch; when it is not, they are told a
            ' full read must be done first.
            If startup = False And connected And WebSelect And btnWrite.Enabled Then
                MsgBox("MODIFICA PROTOCOLLO DI COMUNICAZIONE DA REMOTO (Scelta DuniaLink-Tcp/Ip)." & vbCrLf &
                       "Se la periferica ha protocollo UDP, attendere la connessione al server UDP, " &
                       "effettuare uno scambio di <Sync>, eseguire la <Scrivi> dei nuovi parametri ed alla fine eseguire il RESET della periferica." & vbCrLf &
                       "Chiudere il server e riattivarlo (da  server UDP a server Tcp/Ip).",
                       vbInformation, "Attenzione")
            End If
            If startup = False And connected And WebSelect And btnWrite.Enabled = False Then
                MsgBox("Per rendere effettivo il cambio di protocollo occorre aver effettuato almeno una <Leggi> generale di tutti i parametri." & vbCrLf &
                       "Se la periferica ha protocollo UDP-Perseo ed esiste la connessione con il server UDP integrato, è possibile effettuare la <Scrivi> parametri per modificare il protocollo di comunicazione da UDP a TCP.",
                       vbInformation, "Attenzione")
            End If
            If WebSelect = False Then
                btnSocket.Text = "Start" & vbCrLf & "Server" & vbCrLf & "TCP"
            End If
        End If

        ' Released on every path that gets past the early exits, including indexes other than 0
        ' and 2.
        lockCheckBox = False

    End Sub

    ''' <summary>
    ''' Holds lockCheckBox itself for the setup, so the checkbox changes made below do not trigger
    ''' the other handlers. Unlike the TCP handler, this one does not check startup. Only index 1
    ''' applies the UDP setup.
    ''' </summary>
    Private Sub rbUDP_CheckedChanged(ByVal icen As Integer)

        If lockCheckBox Then Exit Sub
        lockCheckBox = True
        If Tipo4G = False Then chkCentrale.Enabled = True
        If icen = 1 Then
            pnlStartx.Visible = False
            GroupBox3.Enabled = False
            rbU.Checked = True
            rbT.Checked = False
            SetThreadSafeProperty(Of Boolean)(gpbxToDunia, Function() gpbxToDunia.Enabled, False)
            SetThreadSafeProperty(Of Boolean)(gpbxToPerseo, Function() gpbxToPerseo.Enabled, True)
            ' LASCIARLO ABILITATO permette di inserire solo al rientro i caratteri se sono mandati in 2 frame distinti
            ' es. "/mascheraT" oppure "MASCHERATT", normalmente sono concatenati
            chkMaskTamper.Enabled = True
            btnAskSms.Enabled = True

            'aggiungo bit verifica
            ParUP.SelectVector = ParUP.SelectVector Or ParUP.mkTCP
            ParUP.SelectVector = ParUP.SelectVector Or ParUP.mkProtoPerseo
            lockCheckBox = True
            ' Both always-on boxes are forced on through the control's own Invoke and then locked,
            ' so they cannot be turned off for UDP.
            chkLanAlwaysOn.Invoke(New dChkChk(AddressOf fdChkChk), chkLanAlwaysOn, True)
            chkGprsAlwaysOn.Invoke(New dChkChk(AddressOf fdChkChk), chkGprsAlwaysOn, True)

            SetThreadSafeProperty(Of Boolean)(chkLanAlwaysOn, Function() chkLanAlwaysOn.Enabled, False)
            SetThreadSafeProperty(Of Boolean)(chkGprsAlwaysOn, Function() chkGprsAlwaysOn.Enabled, False)
            ' A zero period is replaced by 40 in both RadioFaro slots; for example, RadioFaro(1) =
            ' 0 leaves both at 40 and both text boxes show "40".
            If ParUP.RadioFaro(1) = 0 Then ParUP.RadioFaro(0) = 40 : ParUP.RadioFaro(1) = 40
            mySetMethod(Of String)(txtGprsKeepAlive, "Text", ParUP.RadioFaro(1).ToString)
            ' The LAN box copies the GPRS text and is then disabled, so only one period is edited
            ' for UDP.
            mySetMethod(Of String)(txtLanKeepAlive, "Text", txtGprsKeepAlive.Text)
            SetThreadSafeProperty(Of Boolean)(Label29, Function() Label29.Enabled, False)
            mySetMethod(Of String)(lblKeep, "Text", "Trasmissione di Controllo [sec]")
            mySetMethod(Of String)(Label29, "Text", "Trasmissione di" + vbCrLf + "Controllo [sec]")
            SetThreadSafeProperty(Of Boolean)(txtGprsKeepAlive, Function() txtGprsKeepAlive.Enabled, True) ' va fatto prima di SetThreadSafeProperty(Of Boolean)(lblKeep ecc..
            SetThreadSafeProperty(Of Boolean)(txtLanKeepAlive, Function() txtLanKeepAlive.Enabled, False)
            SetThreadSafeProperty(Of Boolean)(lblKeep, Function() lblKeep.Enabled, True)
            DisplayCentrale(False)
            ' The lock is released before the messages and again at the end, which also covers
            ' indexes other than 1.
            lockCheckBox = False

            If WebSelect = False Then
                WrWarn("Cambio di protocollo." & vbCrLf & _
                       "Ripetere la procedura di <Sync> e poi eseguire la <Scrivi>" & vbCrLf & _
                       "dei parametri per confermare la nuova impostazione")
                ' Same IO-thread restart as the TCP handler, for index 1.
                If startup = False And connected Then
                    If icen = 1 Then
                        ParUP.startCase = UInt16.MaxValue
                        Me.caseStatusIO = 1 ' primo giro
                        Me.SetHandlerIO(3000) ' impostazione default - usato per far partire la frequenza di lavoro del THREAD
                        nxtStatusIO = 15
                    End If
                Else
                    WrWarn("Centrale Operativa ""UlixServer/Perseo""" & vbCrLf & _
                           "Click su <Connessione USB>")
                End If
            End If

            ' Remote link: as in the TCP handler, the message depends on whether writing is
            ' possible yet.
            If startup = False And connected And WebSelect And btnWrite.Enabled Then
                MsgBox("MODIFICA PROTOCOLLO DI COMUNICAZIONE DA REMOTO (Perseo/UlixServer-UDP)." & vbCrLf &
                       "Se la periferica ha protocollo Tcp/Ip, attendere la connessione al server Tcp, " &
                       "effettuare uno scambio di <Sync>, eseguire la <Scrivi> dei nuovi parametri ed alla fine eseguire il RESET della periferica." & vbCrLf &
                       "Chiudere il server e riattivarlo (da  server Tcp/Ip a server Udp).",
                       vbInformation, "Attenzione")
            End If
            If startup = False And connected And WebSelect And btnWrite.Enabled = False Then
                MsgBox("Per rendere effettivo il cambio di protocollo occorre aver effettuato almeno una <Leggi> generale di tutti i parametri." & vbCrLf &
                       "Se la periferica ha protocollo TCP-DuniaLink ed esiste la connessione con il server TCP integrato, è possibile effettuare la <Scrivi> parametri per modificare il protocollo di comunicazione da TCP a UDP.",
                    vbInformation, "Attenzione")
            End If
            If WebSelect = False Then
                btnSocket.Text = "Start" & vbCrLf & "Server" & vbCrLf & "UDP"
            End If
        End If
        lockCheckBox = False

    End Sub


    ' 23Nov2018
    Private Sub EnabDisabPanelType(ByVal enab As Boolean)
        txtCodice.Enabled = enab
        btnClearModif.Enabled = enab
        txtPack.Enabled = enab
    End Sub

    ''' <summary>
    ''' Records the selected tab and sets clickedtab. The title and enabled state of tab 2 follow
    ''' chkCentrale. The panel-type fields are locked on TabPage10 unless myDEBUG is set. Output
    ''' labels are repainted for the new tab.
    ''' </summary>
    Private Sub TabControl1_Click(sender As Object, e As EventArgs) Handles TabControl1.Click
        CurrentTab = TabControl1.SelectedIndex
        clickedtab = True
        If CurrentTab = 2 Then
            If chkCentrale.Checked Then
                TabControl1.TabPages(2).Text = " CENTRALE HOME "
                pnlUser.Enabled = True
            Else
                TabControl1.TabPages(2).Text = " INGRESSI "
                pnlUser.Enabled = False
            End If
        End If

        If myDEBUG = False Then
            If TabControl1.SelectedTab Is TabPage10 Then EnabDisabPanelType(False) Else EnabDisabPanelType(True)
        Else
            EnabDisabPanelType(True)
        End If
        SetLablOutput(CurrentTab)
    End Sub

    ''' <summary>
    ''' Acts only on tabs whose Tag is 8 or 11. Tag is an Object, so this comparison is late-bound.
    ''' </summary>
    Public Sub SetLablOutput(ByVal ixTab As Integer)

        'ASSEGNA FRAME ALLE USCITE

        If TabControl1.TabPages(ixTab).Tag = 8 Or TabControl1.TabPages(ixTab).Tag = 11 Then

            ' Fixed at 32 outputs, so lblOutput_Array and StatusOutCopy must each hold at least 32
            ' entries. A status of &HFF is painted in the active colour, &H33 in normalcolor, and
            ' any other value in a fixed HTML colour.
            For i As Integer = 0 To 31

                'Frame x lable

                lblOutput_Array(i).BorderStyle = BorderStyle.FixedSingle

                'ASSEGNA COLORE alle USCITE

                If StatusOutCopy(i) = &HFF Then
                    lblOutput_Array(i).BackColor = ColorTranslator.FromHtml(active)

                ElseIf StatusOutCopy(i) = &H33 Then
                    lblOutput_Array(i).BackColor = ColorTranslator.FromHtml(normalcolor)
                Else
                    lblOutput_Array(i).BackColor = ColorTranslator.FromHtml("#9ACD32")
                End If
            Next

            ' btnViewID3 is off for combo indexes 0 and 2, the same indexes the TCP handler treats
            ' as TCP-side.
            Select Case cmbCentrale.SelectedIndex                                    'Aggiunto 12/06/2017
                Case 0, 2
                    btnViewID3.Enabled = False
                Case Else
                    btnViewID3.Enabled = True
            End Select
        End If
    End Sub

    Private Sub EnableSocket(ByVal Enab As Boolean)
        btnSocket.Enabled = Enab
        gbServerSettings.Enabled = Enab
    End Sub
    ''' <summary>
    ''' Both buttons are wired here, but only btnWeb_Gray does anything. It picks webTcp, or webUdp
    ''' when the combo is on index 1, which is the UDP index used by rbUDP_CheckedChanged. It then
    ''' enables the server controls and the monitor menu.
    ''' </summary>
    Private Sub btnWebGray_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeb_Color.Click, btnWeb_Gray.Click

        pnlSERVER.Visible = False
        If sender Is btnWeb_Gray Then

            btnWeb_Color.BringToFront()
            WebProtocol = myGlobal.Vector.webTcp
            If cmbCentrale.SelectedIndex = 1 Then WebProtocol = myGlobal.Vector.webUdp

            WrWarn("SERVICE TRAMITE CONNESSIONE REMOTA VIA WEB" & vbCrLf &
                       "Attivare il Server di service ed attendere che la periferica si presenti via Web")
            EnableSocket(True)
            tsmnu_openMonitor.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Refused while WebSelect is set, because the USB and Web links are exclusive. Otherwise the
    ''' device is checked once. The WMI watcher is created only if none exists yet, so repeated
    ''' clicks do not add watchers. When a watcher already exists, only the first device check runs
    ''' and no status message is shown.
    ''' </summary>
    Private Sub tsMnuSerialeLocale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsMnuSerialeLocale.Click, btnUsb_Blue.Click, btnUsb_Gray.Click
        pnlSERVER.Visible = False
        If WebSelect Then
            WrWarn("ATTENZIONE: il programma è impostato per service remoto via Web" & vbCrLf &
                   "Per un collegamento locale via Usb occorre fermare e chiudere il SERVER")
        Else

            sganciamento = False
            tsMnuSerialeLocale.Enabled = False
            tsMnuSerialeLocale.Text = "Ricerca Usb Attiva"
            chkLife.Checked = False
            CheckDevice()

            Try
                If Watcher_DeviceChangeEvent Is Nothing Then

                    Dim query = New WqlEventQuery("SELECT * FROM Win32_DeviceChangeEvent")
                    Watcher_DeviceChangeEvent = New ManagementEventWatcher(query)

                    ' Removing the handler before adding it keeps a single subscription to
                    ' EventArrived.
                    RemoveHandler Watcher_DeviceChangeEvent.EventArrived, AddressOf Win32_DeviceChangeEvent
                    AddHandler Watcher_DeviceChangeEvent.EventArrived, AddressOf Win32_DeviceChangeEvent
                    Watcher_DeviceChangeEvent.Start()

                    WatcherOn = True
                    ' Checked again once the watcher is running. USB counts as present only when
                    ' both UsbAvailable and connLocal are set.
                    CheckDevice()
                    If (UsbAvailable = False) Or connLocal = False Then
                        WrWarn("Non è presente nessuna connessione USB.")
                    Else
                        WrWarn("SERVICE TRAMITE CONNESSIONE LOCALE USB")
                        btnWeb_Color.SendToBack()
                        btnSocket.Enabled = False
                    End If
                End If

            Catch er As ManagementException
                WrWarn("Attenzione: " + er.Message)
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Runs on the watcher's thread, not the UI thread. EventType 2 (arrival) and 3 (removal) are
    ''' handled. Other types, or a value that does not parse as an integer, are ignored.
    ''' </summary>
    Private Sub Win32_DeviceChangeEvent(ByVal sender As Object, ByVal e As EventArrivedEventArgs)

        Try
            Dim eventType As Integer
            If Integer.TryParse(CStr(e.NewEvent.Properties("EventType").Value), eventType) Then

                Select Case eventType

                    Case 2 'New device

                        DeviceArrival()

                    Case 3 'Device removed

                        DeviceRemoval()

                End Select
            End If

        Catch ex As ManagementException
            WrWarn(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Checks the link at once, whether or not a search is running.
    ''' </summary>
    Private Sub CheckDevice()
        DeviceConnected()
    End Sub

    ''' <summary>
    ''' Skipped while SearchOn is set, so a search already running is not restarted by this event.
    ''' </summary>
    Private Sub DeviceArrival()
        If Not SearchOn Then
            DeviceConnected()
        End If
    End Sub

    ''' <summary>
    ''' Removal is checked the same way as arrival: DeviceConnected runs only when no search is in
    ''' progress.
    ''' </summary>
    Private Sub DeviceRemoval()

        If Not SearchOn Then
            DeviceConnected()
        End If


    End Sub

End Class
