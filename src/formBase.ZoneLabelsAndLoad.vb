' Builds and manages the zone and output label grids on the main form, shows a zone's details in a
' context menu, opens the zone, wireless and monitor child forms and wires their events back to
' this form, and runs the startup load. At load it makes sure a working copy of the database
' exists, sets serial and grid defaults, and reads an optional command line that switches the form
' into a service mode. That command line supplies the device port, code and identifier at fixed
' positions. Parameters reach child forms through SendDataToFormOpened. Commands from child forms
' come back as events that pass a CheckPreliminary guard, set caseStatusIO and call SetHandlerIO.
' The selected zone index in memo_ixLabel is shared between the zone click handler and the menu
' close handler.
#Region "imports"
Imports System.IO                 'StreamReader (read From file)
Imports System.Threading
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.IO.Ports
Imports System.Text
Imports System.Net.Sockets

#End Region   'imports

Partial Public Class formBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Undoes the selection look applied in lblZone_click: the label gets back the colour kept for
    ''' its index in lblZoneColor_Array and a flat border.
    ''' </summary>
    Private Sub LabelZone_RestoreColor(ByVal i As Integer)
        Me.lblZone_Array(i).BackColor = Me.lblZoneColor_Array(i)
        Me.lblZone_Array(i).BorderStyle = Windows.Forms.BorderStyle.FixedSingle
    End Sub

    ''' <summary>
    ''' Resets all 32 output labels and their kept colours to normalcolor, then highlights only the
    ''' label at memo_ixLabelOutput. Its kept colour stays normalcolor, so a later restore from
    ''' lblOutputColor_Array returns it to normal.
    ''' </summary>
    Private Sub ColorLabelOutput()
        For i = 0 To 31
            Me.lblOutputColor_Array(i) = ColorTranslator.FromHtml(normalcolor)
            Me.lblOutput_Array(i).BackColor = ColorTranslator.FromHtml(normalcolor)
        Next i
        Me.lblOutput_Array(memo_ixLabelOutput).BackColor = ColorTranslator.FromHtml("#9ACD32")
    End Sub

    ''' <summary>
    ''' Builds 32 output labels as 4 rows of 8 that copy the size, colours, border, alignment and
    ''' font of lblURef, placing the first one where lblURef sits. Columns step by the width plus 2
    ''' pixels and rows by the height plus 3. For example, kk = 9 is row 2, column 1, so it sits at
    ''' Left + (wp + 2), Top + (wx + 3) and shows "10". Text is 1-based and Tag holds the 0-based
    ''' index.
    ''' </summary>
    Private Sub CreaLabelOutput()
        Dim xw As Integer
        Dim yw As Integer
        Dim wx As Integer
        Dim wp As Integer
        Dim kk As Integer


        ' wx holds the height and wp the width, despite the names; both are reused for every label
        ' and for the step between labels.
        wx = lblURef.Height
        wp = lblURef.Width
        yw = lblURef.Top

        kk = 0

        For j = 1 To 4
            ' Each row starts again at the template's left edge, while yw carries over from the
            ' previous row.
            xw = lblURef.Left
            For y As Integer = 0 To 7
                Me.lblOutput_Array(kk) = New System.Windows.Forms.Label
                Me.lblOutput_Array(kk).Location = New System.Drawing.Point(xw, yw)
                Me.lblOutput_Array(kk).Size = New System.Drawing.Size(wp, wx)
                Me.lblOutput_Array(kk).AutoSize = lblURef.AutoSize
                Me.lblOutput_Array(kk).BackColor = lblURef.BackColor
                Me.lblOutput_Array(kk).BorderStyle = lblURef.BorderStyle
                Me.lblOutput_Array(kk).TextAlign = lblURef.TextAlign
                Me.lblOutput_Array(kk).ForeColor = lblURef.ForeColor
                Me.lblOutput_Array(kk).Font = lblURef.Font
                Me.lblOutput_Array(kk).Text = ((kk + 1).ToString)
                Me.lblOutput_Array(kk).Tag = kk
                Me.lblOutput_Array(kk).Visible = True
                Me.lblOutput_Array(kk).BringToFront()
                pnl32Out.Controls.Add(Me.lblOutput_Array(kk))
                xw = xw + wp + 2
                kk += 1
            Next y
            yw = yw + wx + 3
        Next j
    End Sub

    ''' <summary>
    ''' Builds 64 zone labels as 8 rows of 8, copying the look of lbl_StatusMaster and using the
    ''' same 2 and 3 pixel spacing as the output grid. Every label gets the shared lblZone_click
    ''' handler, which reads the 0-based index back from Tag. Text shows kk + 1, so the label at
    ''' index 0 reads "1".
    ''' </summary>
    Private Sub CreateLabelZoneArray()
        Dim xw As Integer
        Dim yw As Integer
        Dim wx As Integer
        Dim wp As Integer
        Dim kk As Integer

        wx = lbl_StatusMaster.Height
        wp = lbl_StatusMaster.Width
        yw = lbl_StatusMaster.Top

        kk = 0
        For j = 1 To 8
            xw = lbl_StatusMaster.Left
            For y As Integer = 0 To 7
                Me.lblZone_Array(kk) = New System.Windows.Forms.Label
                Me.lblZone_Array(kk).Location = New System.Drawing.Point(xw, yw)
                Me.lblZone_Array(kk).Size = New System.Drawing.Size(wp, wx)
                Me.lblZone_Array(kk).AutoSize = lbl_StatusMaster.AutoSize
                Me.lblZone_Array(kk).BackColor = lbl_StatusMaster.BackColor
                Me.lblZone_Array(kk).BorderStyle = lbl_StatusMaster.BorderStyle
                Me.lblZone_Array(kk).TextAlign = lbl_StatusMaster.TextAlign
                Me.lblZone_Array(kk).ForeColor = lbl_StatusMaster.ForeColor
                Me.lblZone_Array(kk).Font = lbl_StatusMaster.Font
                Me.lblZone_Array(kk).Text = ((kk + 1).ToString)
                Me.lblZone_Array(kk).Tag = kk
                ' Only the first 7 rows are shown: indexes 0 to 55 are visible and 56 to 63 are
                ' created hidden.
                If j < 8 Then
                    Me.lblZone_Array(kk).Visible = True
                Else
                    Me.lblZone_Array(kk).Visible = False
                End If
                Me.lblZone_Array(kk).BringToFront()
                AddHandler Me.lblZone_Array(kk).Click, AddressOf lblZone_click
                pnlStatusZone.Controls.Add(Me.lblZone_Array(kk))
                xw = xw + wp + 2
                kk += 1
            Next y
            yw = yw + wx + 3
        Next j
    End Sub

    ''' <summary>
    ''' Handles a click on a zone label. It moves the highlight from the previously selected zone to
    ''' this one, then builds a fresh context menu from the ParDOWN parameters for that zone and
    ''' attaches it to the label, replacing any previous menu.
    ''' </summary>
    Private Sub lblZone_click(ByVal sender As Object, ByVal e As EventArgs)
        Dim myCtxMnu As ContextMenuStrip
        Dim ix As Integer = CType(CType(sender, System.Windows.Forms.Label).Tag, Integer)

        ' The old label is restored only when a different zone is clicked; clicking the same zone
        ' again just reapplies the highlight.
        If Not memo_ixLabel = ix Then
            LabelZone_RestoreColor(memo_ixLabel)
        End If
        memo_ixLabel = ix
        lblZone_Array(ix).BorderStyle = BorderStyle.Fixed3D
        lblZone_Array(memo_ixLabel).BackColor = Color.Aqua

        myCtxMnu = New ContextMenuStrip()
        myCtxMnu.Items.Add("N° Zona: " & (ix + 1).ToString)
        ' A failure reading the zone name is swallowed, so the menu simply lacks the name line and
        ' the remaining items are still added.
        Try
            myCtxMnu.Items.Add("Nome: " & ParDOWN.ZoneName(ix).ToString)
        Catch ex As Exception
        End Try
        Try
            Dim sInputMode As String = ""
            ' InputModeNONE marks the zone as disabled, the value 5 as wireless, and any other
            ' value as wired.
            Select Case ParDOWN.InputMode(ix)
                Case InputModeNONE
                    sInputMode = "ZONA DISABILITATA"
                Case 5
                    sInputMode = "Tipo: Wireless"
                Case Else
                    sInputMode = "Tipo: Filare"
            End Select
            myCtxMnu.Items.Add(sInputMode)

            sInputMode = ""
            ' There is no Case Else, so an InputFunction value outside these cases leaves the text
            ' empty and the item reads "Impiego: " with nothing after it.
            Select Case ParDOWN.InputFunction(ix)
                Case InputFunctNONE
                    sInputMode = "Classico"
                Case InputFunct24
                    sInputMode = "24 ore"
                Case InputFunctKEYA, InputFunctKEYB
                    sInputMode = "Chiave Elettronica"
                Case InputFuncPANI
                    sInputMode = "Panico"
            End Select
            myCtxMnu.Items.Add("Impiego: " & sInputMode)

            ' The area list is shown for every function except 24-hour and panic. Each of A, B and
            ' C is listed when its mask equals valInOr or valInAnd. For example, A = valInOr, B
            ' with another value and C = valInAnd gives "Aree: A  C  ". No match at all gives "Da
            ' Assegnare".
            If Not ParDOWN.InputFunction(ix) = InputFunct24 And Not ParDOWN.InputFunction(ix) = InputFuncPANI Then
                sInputMode = ""
                If ParDOWN.maskAreaA(ix) = ParDOWN.valInOr Or
                    ParDOWN.maskAreaA(ix) = ParDOWN.valInAnd Then
                    sInputMode = sInputMode & "A" & "  "
                End If
                If ParDOWN.maskAreaB(ix) = ParDOWN.valInOr Or
                    ParDOWN.maskAreaB(ix) = ParDOWN.valInAnd Then
                    sInputMode = sInputMode & "B" & "  "
                End If
                If ParDOWN.maskAreaC(ix) = ParDOWN.valInOr Or
                    ParDOWN.maskAreaC(ix) = ParDOWN.valInAnd Then
                    sInputMode = sInputMode & "C" & "  "
                End If
                If sInputMode = "" Then
                    sInputMode = "Da Assegnare"
                End If
                myCtxMnu.Items.Add("Aree: " & sInputMode)
            End If
        Catch ex As Exception
        End Try
        ' Removing before adding keeps exactly one Closed subscription. Closing the menu restores
        ' the colour of whatever zone memo_ixLabel names at that moment.
        RemoveHandler myCtxMnu.Closed, AddressOf CloseCtxZone
        AddHandler myCtxMnu.Closed, AddressOf CloseCtxZone
        Dim oldCtxMnu As ContextMenuStrip = CType(sender, System.Windows.Forms.Label).ContextMenuStrip
        CType(sender, System.Windows.Forms.Label).ContextMenuStrip = myCtxMnu
        ' The menu the label held before is unsubscribed and disposed, so each click leaves only
        ' the newest menu alive on the label.
        If oldCtxMnu IsNot Nothing AndAlso oldCtxMnu IsNot myCtxMnu Then
            RemoveHandler oldCtxMnu.Closed, AddressOf CloseCtxZone
            oldCtxMnu.Dispose()
        End If
    End Sub

    Private Sub CloseCtxZone(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LabelZone_RestoreColor(memo_ixLabel)
    End Sub

    '*************************TEST AL CAMBIAMENTO DEI PARAMETRI IN BASE DATI
    Private Sub SendDataToFormOpened(ByRef mypar As MyParam)
        ' The call is forwarded only when Application.OpenForms holds a form of that type. The
        ' parameters then go to the instance held in evZone or evWireless.
        If (From f In Application.OpenForms.OfType(Of formZone)).Any Then
            evZone.parChanged(mypar)
        End If
        If (From f In Application.OpenForms.OfType(Of formWireless)).Any Then
            evWireless.parChanged(mypar)
        End If
    End Sub

    ''' <summary>
    ''' Reuses the wireless form when it is still alive. When it has been disposed, a new one is
    ''' created in normal state just to the right of this form with the same top. When none exists
    ''' yet, a new one is shown at its default position.
    ''' </summary>
    Private Sub btnWireless_Click(sender As Object, e As EventArgs) Handles btnWireless.Click
        If IsNothing(evWireless) = False Then
            If Not evWireless.IsDisposed Then
                evWireless.Show()
                evWireless.BringToFront()
            Else
                evWireless = New formWireless
                evWireless.WindowState = FormWindowState.Normal
                evWireless.Left = Left + Width + 2
                evWireless.Top = Top
                evWireless.Show()
            End If
        Else
            evWireless = New formWireless
            evWireless.Show()
        End If
        ' Each Remove/Add pair makes repeated clicks leave a single subscription per event, both
        ' on a reused form and on a new one.
        RemoveHandler evWireless.evClearCode, AddressOf ClearCode
        AddHandler evWireless.evClearCode, AddressOf ClearCode
        RemoveHandler evWireless.evClearRolling, AddressOf ClearAllRolling
        AddHandler evWireless.evClearRolling, AddressOf ClearAllRolling
        RemoveHandler evWireless.evClearAllWireless, AddressOf ClearAllWireless
        AddHandler evWireless.evClearAllWireless, AddressOf ClearAllWireless
        RemoveHandler evWireless.evReload, AddressOf ReloadParam
        AddHandler evWireless.evReload, AddressOf ReloadParam
        '*****QUI SONO NEL PRESET CON UN FORM NUOVO (need-reload = false
        SendDataToFormOpened(ParUP)
    End Sub

    ''' <summary>
    ''' Follows the same show, reuse or recreate pattern as the wireless button, but a recreated
    ''' zone form keeps its default position. Here ParUP is sent before the zone form's events are
    ''' wired.
    ''' </summary>
    Private Sub btnSynoptic_Click(sender As Object, e As EventArgs) Handles btnSynoptic.Click
        If IsNothing(evZone) = False Then
            If Not evZone.IsDisposed Then
                evZone.Show()
                evZone.BringToFront()
            Else
                evZone = New formZone
                evZone.WindowState = FormWindowState.Normal
                evZone.Show()
            End If
        Else
            evZone = New formZone
            evZone.Show()
        End If
        '*****QUI SONO NEL PRESET CON UN FORM NUOVO (need-reload = false
        SendDataToFormOpened(ParUP)
        RemoveHandler evZone.evZoneParam, AddressOf SetNewParamZone
        AddHandler evZone.evZoneParam, AddressOf SetNewParamZone
        RemoveHandler evZone.evStartLearning, AddressOf StartLearn
        AddHandler evZone.evStartLearning, AddressOf StartLearn
        RemoveHandler evZone.evReload, AddressOf ReloadParam
        AddHandler evZone.evReload, AddressOf ReloadParam
    End Sub

    ''' <summary>
    ''' Queues a parameter reload only when CheckPreliminary passes and a connection is active. It
    ''' sets caseStatusIO to 21 and nxtStatusIO to 3 before calling SetHandlerIO, passing 5000
    ''' instead of the 2000 used by most starters below.
    ''' </summary>
    Private Sub ReloadParam()
        If CheckPreliminary() AndAlso connected Then
            caseStatusIO = 21
            nxtStatusIO = 3
            SetHandlerIO(500 * 10)
        End If
    End Sub

    ''' <summary>
    ''' After the monitor form is shown, the log-off button is raised to the top of this form's
    ''' z-order.
    ''' </summary>
    Private Sub tsmnu_openMonitor_Click(sender As Object, e As EventArgs) Handles tsmnu_openMonitor.Click
        RunMonitor()
        'mando il logoff al BRING TO FRONT DEL MONITOR
        btnLogOff.BringToFront()
    End Sub

    ''' <summary>
    ''' Reuses a live monitor form or replaces a disposed one. A replacement gets its own SendToBase
    ''' subscription and is placed to the right of this form. The current ParUP is then pushed to
    ''' any open zone or wireless form.
    ''' </summary>
    Private Sub RunMonitor()
        If IsNothing(evMonitor) = False Then
            If Not evMonitor.IsDisposed Then
                evMonitor.Show()
                evMonitor.BringToFront()
            Else
                evMonitor = New formSerialMonitor
                AddHandler evMonitor.SendToBase, AddressOf DataFromMonitor
                evMonitor.WindowState = FormWindowState.Normal
                evMonitor.Left = Left + Width + 2
                evMonitor.Top = Top
                evMonitor.Show()
            End If
        Else
            evMonitor = New formSerialMonitor
            evMonitor.Show()
        End If
        '*****QUI SONO NEL PRESET CON UN FORM NUOVO (need-reload = false
        SendDataToFormOpened(ParUP)
    End Sub

    ''' <summary>
    ''' Refreshes the list of ports and looks for the saved port name. When it is found, it adds a
    ''' note to the warning label and, only if stup is set, opens the port with the saved bit rate
    ''' and handshake. A found port clears ParameterChanged and a missing one sets it. When no port
    ''' exists at all, the warning text is replaced rather than appended.
    ''' </summary>
    Private Sub InitComPort(ByRef Serial As clsComPort, ByRef stup As Boolean, ByVal typeCom As typeSerial)
        Serial.FindComPorts()
        Dim skip As Boolean = False
        If Serial.comExist Then
            For Each myComport In Serial.myComList
                If myComport.ToString = Serial.SavedPortName Then
                    lbl_Warning.Text += "Default Modem: " + myComport.ToString & " "
                    If stup Then
                        Serial.SelectedPort.PortName = Serial.SavedPortName
                        Serial.PortChanged = True
                        Serial.SelectedPort.BaudRate = Serial.SavedBitRate
                        Serial.SelectedPort.Handshake = Serial.SavedHandshake
                        Serial.OpenComPort()
                        stup = True
                        If myDEBUG Then
                            lbl_Warning.Text += " APERTA "
                        End If
                    End If
                    skip = True
                    Serial.ParameterChanged = False
                    Exit For
                End If
            Next myComport
            If Not skip Then
                lbl_Warning.Text += "Non è presente nessuna connessione. "
                Serial.ParameterChanged = True
            End If
        Else
            skip = True
            lbl_Warning.Text = "Nessuna connessione disponibile. "
        End If
    End Sub

    ''' <summary>
    ''' Fills cboNbrUser with the numbers 1 to nlblOut and selects the first entry, the first user
    ''' type and user number "1".
    ''' </summary>
    Private Sub InitMyCombo()
        Dim j As Integer
        For j = 1 To nlblOut
            cboNbrUser.Items.Add(j.ToString)
        Next j
        cboNbrUser.SelectedIndex = 0
        txtUt.Text = "1"
        cbUser.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Sets up the eight-column event grid with fixed widths. Rows can only be changed from code
    ''' and are selected whole. The grid fills pnlEvent from its top-left corner.
    ''' </summary>
    Private Sub IniDgr()
        dgrEv.Columns.Add("col1", "N.")
        dgrEv.Columns.Add("col2", "TIME")
        dgrEv.Columns.Add("col3", "Codice")
        dgrEv.Columns.Add("col4", "Tipo")
        dgrEv.Columns.Add("col5", "Descrizione")
        dgrEv.Columns.Add("col6", "TX")
        dgrEv.Columns.Add("col7", "Arg.")
        dgrEv.Columns.Add("col8", "Sorg.")
        dgrEv.EditMode = DataGridViewEditMode.EditProgrammatically
        dgrEv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgrEv.AllowUserToAddRows = False
        dgrEv.AllowUserToDeleteRows = False
        dgrEv.Columns(0).Width = 40
        dgrEv.Columns(1).Width = 140
        dgrEv.Columns(2).Width = 60
        dgrEv.Columns(3).Width = 100
        dgrEv.Columns(4).Width = 210
        dgrEv.Columns(5).Width = 50
        dgrEv.Columns(6).Width = 50
        dgrEv.Columns(7).Width = 50
        dgrEv.Left = 0
        dgrEv.Top = 0
        dgrEv.Width = pnlEvent.Width
        dgrEv.Height = pnlEvent.Height
    End Sub

    ''' <summary>
    ''' Resets a parameter set to empty strings and numbered default names, marks input flags for
    ''' transmission, and gives the first 32 inputs default modes and functions.
    ''' </summary>
    Private Sub InitStringsParam(ByRef mypar As MyParam)
        With mypar
            For y As Integer = 0 To .nTelServer - 1
                .TelefoniCentrale(y) = ""
            Next
            .AccessPoint = ""
            .Pin = ""
            .IpServer(0) = ""
            .IpServer(1) = ""
            .PortServer(0) = ""
            .PortServer(1) = ""
            .TimeAndData = ""
            .IpLANDns = ""
            .IpLANGateway = ""
            .IpLANHost = ""
            .IpLANMask = ""
            .ListenPort(0) = ""
            .ListenPort(1) = ""
            .ID3mode = True
            For g = 0 To 31
                .UsersPassword(g) = ""
                .NameUsers(g) = "UTENTE " & (g + 1).ToString
            Next
            For g = 0 To 63
                .ZoneName(g) = "ZONA " & (g + 1).ToString
            Next
            .CreditPhone = ""
            .CreditText = ""
            For y As Integer = 0 To 7
                .UserSmsPhone(y) = ""
            Next
            .InstallPassword = ""
            .UserVoicePhone(0) = ""
            .UserVoicePhone(1) = ""
            .TextMsgVoice = ""
            .Versione = ""
            .PasswordRete = ""
            .UserNameRete = ""
            For y As Integer = 0 To 47
                .TextUserMessage(y) = ""
            Next
            For j = 0 To 61
                ' OR keeps any bits already set in InputFlags and adds the two transmit masks to
                ' entries 0 to 61.
                .InputFlags(j) = .InputFlags(j) Or .mkTxComparsa Or .mkTxRipristino
            Next j
            ' Entries 0 to 31 are first set to InputModeNONE with the 24-hour function. The loop
            ' that follows then overrides the mode of entries 0 to 7 with 1, so only those eight
            ' end up with a mode other than none.
            For j = 0 To 31
                .InputMode(j) = InputModeNONE
                .InputFunction(j) = InputFunct24
                .timFiltraOff(j) = 0
                .timFiltraOn(j) = 0
                .TipoUscite(j) = 2   'bistabili, impulsive, ritarda
                .outputFunction(j) = 0
            Next j
            For j = 0 To 7
                .InputMode(j) = 1
            Next j
            .Code_ITid = 1
            .Enable_ITen = 0
            .Msg_ITmd = 0
            .Mask_ITmz = 0
            .count_ITcz = 0
        End With
    End Sub

    ''' <summary>
    ''' Returns the folder for the working database. When a debugger is attached, it strips the
    ''' bin\Debug, bin\Release or bin\Factory suffix from the startup path and adds Files\DBUsed;
    ''' for example X\bin\Debug becomes X\Files\DBUsed. Otherwise it uses a fixed subfolder under My
    ''' Documents. Any exception yields an empty string.
    ''' </summary>
    Private Function CercaDirDB() As String
        Dim path As String = ""
        Try
            If Debugger.IsAttached Then
                path = Application.StartupPath
                path = path.Replace("\bin\Debug", "")
                path = path.Replace("\bin\Release", "")
                path = path.Replace("\bin\Factory", "")
                path = IO.Path.Combine(path, "Files\DBUsed")
            Else
                path = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                path = IO.Path.Combine(path, "TorvaDor\RALRINIA-4G\DBUsed")
            End If
        Catch ex As Exception
            path = ""
        End Try
        Return path
    End Function

    ''' <summary>
    ''' Works like CercaDirDB but points at the Database folder that holds the template copy of the
    ''' database.
    ''' </summary>
    Private Function pathBase() As String
        Dim path As String = ""
        Try
            If Debugger.IsAttached Then
                path = Application.StartupPath
                path = path.Replace("\bin\Debug", "")
                path = path.Replace("\bin\Release", "")
                path = path.Replace("\bin\Factory", "")
                path = IO.Path.Combine(path, "Files\Database")
            Else
                path = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                path = IO.Path.Combine(path, "TorvaDor\RALRINIA-4G\Database")
            End If
        Catch ex As Exception
            path = ""
        End Try
        Return path
    End Function

    ''' <summary>
    ''' Startup order matters here. The working database is checked first. Then come the serial,
    ''' grid and tab defaults, then the command line, which picks the service or local layout. Event
    ''' handlers are added next, and TimerStart is enabled last, once everything it may touch is set
    ''' up.
    ''' </summary>
    Private Sub formBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim sret As Integer = 1
        Dim dirDB As String = ""
        dirDB = CercaDirDB()

        Try
            If Not IsNothing(dirDB) Then
                ' When MyGprs.mdb is missing from the working folder, the template is copied there
                ' from pathBase. A failure sets sret to 0, and the warning is shown again near the
                ' end of load.
                If File.Exists(IO.Path.Combine(dirDB, "MyGprs.mdb")) Then
                    sret = sret
                Else
                    'copia db standard
                    Dim thePathBase As String = pathBase()
                    Dim thePathClone As String = dirDB
                    Dim fi As FileInfo = New FileInfo(thePathBase & "\MyGprs.mdb")
                    fi.CopyTo(IO.Path.Combine(thePathClone, fi.Name), True)
                End If
            End If
        Catch ex As Exception
            sret = 0
            lbl_Warning.Text = "DB NON IDENTIFICATO!!"
        End Try

        Dim strParam As String = Microsoft.VisualBasic.Command()
        CenterToScreen()
        startup = True
        memocolor = lbl_Warning.BackColor
        ' Loads code page 437 as the text encoding into the shared field en.
        en = System.Text.Encoding.GetEncoding(437)
        Me.SerialPortLocal.BaudRate = 57600
        Me.SerialPortLocal.Handshake = System.IO.Ports.Handshake.None
        Me.SerialPortLocal.StopBits = System.IO.Ports.StopBits.One
        Me.SerialPortLocal.DataBits = 8
        Me.SerialPortLocal.Parity = System.IO.Ports.Parity.None
        ' The local serial port gets fixed line settings but no real port name here; "?" is a
        ' placeholder until a port is chosen.
        Me.SerialPortLocal.PortName = "?"
        Me.SerialPortLocal.ReadBufferSize = 6000
        FlagSmsEstesi = True
        ' Clearing the label here also removes any database warning set above; sret still
        ' remembers the failure.
        lbl_Warning.Text = ""
        IniDgr()
        InitdgCelle()
        saveWcol3 = dgw1.Columns(3).Width
        Mask2o4G()
        MostraTipo()
        myMix.GetLocalIpAddress(lsbIP)
        lsbIP.SelectedIndex = 0
        If txtPortDevice.Text = "" Then
            txtPortDevice.Text = sPortDevice.ToString
        End If
        SetChkObjUsers(ParUP, 0)
        SistemaTabIni(False)
        cmbCentrale.SelectedIndex = 0
        ' Fields sit at fixed 1-based positions. "U" must be first, then "p:" at 3, "c:" at 11,
        ' "i:" at 19 and "4G" at 30. A tag not found exactly at its position is skipped and leaves
        ' the default.
        If strParam <> vbNullString And strParam <> "" Then
            Try
                Dim ret As Integer
                Dim sVal As String

                ' CompareMethod.Text makes the tag checks case-insensitive, so a leading "u" also
                ' enters service mode.
                ret = InStr(1, strParam, "U", CompareMethod.Text)
                If ret = 1 Then
                    WriteParCollaudo(2)
                    '0  1  2  3  4  5  6  7  8  9  0  1  2  3  4  5  6  78901234567890
                    'U, p:, X, X, X, X, X, c:, Y, Y, Y, Y, G, i:, Z, Z, Z, Z, Z, Z, Z, Z, 4, G
                    ret = InStr(3, strParam, "p:", CompareMethod.Text)
                    If ret = 3 Then
                        ret += 2
                        ' The five characters after "p:" go into the port box unchanged; no number
                        ' check is made here.
                        sVal = Mid(strParam, ret, 5)
                        txtPortDevice.Text = sVal
                    End If
                    ret = InStr(11, strParam, "c:", CompareMethod.Text)
                    If ret = 11 Then
                        ret += 2
                        sVal = Mid(strParam, ret, 5)
                        txtCodice.Text = sVal
                        ' The code is converted to UInteger. A non-numeric value throws, the rest
                        ' of the parsing is skipped, and fields parsed earlier keep their values.
                        ParUP.CodicePeriferica = CType(sVal, UInteger)
                    End If
                    ret = InStr(19, strParam, "i:", CompareMethod.Text)
                    If ret = 19 Then
                        ret += 2
                        sVal = Mid(strParam, ret, 8)
                        lblIdent.Text = sVal
                        txtident.Text = sVal
                        ' The eight characters after "i:" are read as hexadecimal. BitConverter
                        ' then stores the value in the machine's byte order; for example
                        ' "0000ABCD" gives CD AB 00 00 on a little-endian system.
                        Dim u32 As UInt32 = Convert.ToUInt32(sVal, 16)
                        connIDENT = BitConverter.GetBytes(u32)
                    End If
                    ' Without "4G" at position 30 the device type falls back to 2G.
                    ret = InStr(30, strParam, "4G", CompareMethod.Text)
                    If ret = 30 Then
                        Tipo2G = False
                        Tipo4G = True
                    Else
                        Tipo4G = False
                        Tipo2G = True
                    End If
                    SistemaTabDisplay(True)
                    Me.Text = "RALRINIA 4G/LTE per UlixSERVICE 2.03"
                    foundcmd = True
                    pnlSERVER.Visible = False
                End If
            Catch ex As Exception

            End Try
        End If
        ' foundcmd is set only by a valid "U" command line. Without it, the form starts reduced
        ' with the server panel centred in Panel39; with it, the form starts full size with the
        ' server panel hidden.
        If Not foundcmd Then
            FullSize = False
            InitClientSize(FullSize)
            pnlSERVER.Left = Panel39.Left + (Panel39.Width - pnlSERVER.Width) \ 2
            btnReduce.Visible = False
            btnExpand.Visible = True
        Else
            pnlSERVER.Visible = False
            FullSize = True
            InitClientSize(FullSize)
            btnReduce.Visible = True
            btnExpand.Visible = False
        End If
        ' defaultPar is taken from ParUP after the command line has been applied, so it includes
        ' any code read there.
        defaultPar = ParUP.Clone
        Me.Text = Me.Text & " - RELEASE"
        If myDEBUG Then
            gbMODEM.Visible = True
            InfoAPNToolStripMenuItem.Visible = True
            GroupBox1.Visible = True
            gpbxLan.Enabled = True
            gpbxGprs.Enabled = True
        End If
        If foundcmd Then
            WrWarn("SERVICE VIA WEB")
            cmbCentrale.SelectedIndex = 1
            Panel14.Enabled = True
            Panel30.Enabled = True
            btnSocket.Enabled = True
            btnWeb_Gray.Enabled = True
        Else
            WrWarn("ALL'AVVIO DEL PROGRAMMA CLICCARE SULL'ICONA USB PER ABILITARE" & vbCrLf &
                   "LA RICERCA DELLA PORTA DI CONNESSIONE LOCALE")
        End If
        ' The database warning shown here is combined with whatever the warning label holds at
        ' this point.
        If sret = 0 Then WrWarn("DB NON IDENTIFICATO!!" & vbCrLf & lbl_Warning.Text)
        pnlSERVER.BringToFront()
        PictureBox6.BorderStyle = BorderStyle.None
        rbTamperOpen.Enabled = False
        lblCommunication.BringToFront()

        If myDEBUG Then
            btnSollecito.Enabled = True
            btnAskSms.Enabled = True
            lblCommunication.SendToBack()
            gbMODEM.Visible = True
            GroupBox1.Visible = True
            gpbxLan.Enabled = True
            gpbxGprs.Enabled = True
        End If

        ' Local USB data, device server data and UDP data all go to the same DataFromLocal
        ' handler.
        AddHandler myUsb.DataFromLocal, AddressOf DataFromLocal
        AddHandler Me.evIOMessage, AddressOf IOMessage
        AddHandler Me.evSpontanee, AddressOf Spontanee
        AddHandler Me.evIOUpLoad, AddressOf IOUpLoad
        AddHandler Me.evChangeComboSelect, AddressOf SetChkObjUsers
        AddHandler MyServerDevice.DataFromLocal, AddressOf DataFromLocal
        AddHandler myListenUDP.OnDataReceived, AddressOf DataFromLocal
        AddHandler evMonitor.SendToBase, AddressOf DataFromMonitor
        AddHandler myUsb.UserInterfaceData, AddressOf WrWarning

        ' Starting the timer last means its first tick runs with every handler above already
        ' attached.
        TimerStart.Enabled = True

    End Sub

    Private Sub WrWarning(msg As String)
        WrWarn(msg)
    End Sub

    ''' <summary>
    ''' Shows Dialog1 with the device code and account. On OK, an account shorter than 5 characters
    ''' is stored; if it contains an uppercase "A", a warning about doubtful digits is shown as
    ''' well. Longer accounts are rejected with a warning. For example, "12A4" is stored with a
    ''' warning and "12345" is not stored. Cancel and Ignore change nothing.
    ''' </summary>
    Private Sub menuItem2Cut_Click()
        Dim strAccount As String
        Dim ripvar As Integer
        WrWarn("")
        If txtCodice.Text.Length > 0 Then
            Dim myDialog As New Dialog1(txtCodice.Text, txtAccountIOT.Text, rbU.Checked, False)
            ripvar = myDialog.ShowDialog
            strAccount = myDialog.TextBox2.Text
            Select Case ripvar
                Case DialogResult.Cancel
                Case DialogResult.OK
                    If strAccount.Length < 5 Then
                        Dim srch As String = "A"
                        If Not strAccount.IndexOf(srch) = -1 Then
                            WrWarn("ATTENZIONE. IL FORMATO HEX DELL'ACCOUNT CONTACT-ID CONTIENE" & vbCrLf & "DIGIT CHE POTREBBERO ESSERE NON AMMESSI: VERIFICARE!")
                            txtAccountIOT.Text = strAccount
                        Else
                            txtAccountIOT.Text = strAccount
                        End If
                    Else
                        WrWarn("ATTENZIONE" & vbCrLf & "IL CODICE PERIFERICA SUPERA I LIMITI PER UN ACCOUNT CONTACT-ID!")
                    End If
                Case DialogResult.Ignore
            End Select
            myDialog.Dispose()
        Else
            WrWarn("Per avere informazioni sul codice contact-id" & vbCrLf & "occorre impostare un CODICE PERIFERICA")
        End If
    End Sub

    ''' <summary>
    ''' Turns a text of hex digit pairs into bytes, each being the first digit's value from
    ''' ConvertCharToByte times 16 plus the second's. For example, digit values 1 and 15 give 31.
    ''' The whole 26-byte buffer is always sent, so bytes past the message stay zero.
    ''' </summary>
    Private Sub DataFromMonitor(ByRef msg As String)
        Dim B1 As Integer = 0
        Dim B2 As Integer
        Dim buffRet(25) As Byte
        Dim index As Integer = 0
        For i = 0 To msg.Length - 1 Step 2
            B1 = (myMix.ConvertCharToByte(CChar(Mid(msg, i + 1, 1))) * 16)
            B2 = myMix.ConvertCharToByte(CChar(Mid(msg, i + 2, 1)))
            B1 += B2
            buffRet(index) = CByte(B1)
            index += 1
        Next i
        SendMsg(buffRet, buffRet.Length, myGlobal.Vector.none, memoLastIPEnd, memoLastID)
    End Sub

#Region "UDP / TCP CLIENT"

    ''' <summary>
    ''' Returns the UTF-8 bytes of the text.
    ''' </summary>
    Private Function StrToByteArray(ByVal text As String) As Byte()
        Dim encoding As New System.Text.UTF8Encoding()
        Return encoding.GetBytes(text)
    End Function

    Private Sub DataFromUDP(ByVal Sender As Object, _
                              ByVal e As UdpReceivedEventArgs)
        Dim sEP As String = e.EP.ToString
        Dim sBuffRC As Byte() = e.DATA
    End Sub
#End Region   'UDP / TCP CLIENT

    '****************GESTIONE DIAGNOSTIC
#Region "start functions"


    ''' <summary>
    ''' Starts a scan when CheckPreliminary passes; otherwise DisableUpload is called and nothing is
    ''' queued. The state after case 30 is stateIDLE when WebSelect is set and 61 otherwise.
    ''' </summary>
    Private Sub StartScan485()
        If Not CheckPreliminary() Then
            DisableUpload()
            Exit Sub
        End If
        caseStatusIO = 30
        nxtStatusIO = clsEnum.stateIDLE
        If Not WebSelect Then
            nxtStatusIO = 61
        End If
        SetHandlerIO(2000)
    End Sub

    ''' <summary>
    ''' Like the other starters in this region, it sets caseStatusIO before calling SetHandlerIO and
    ''' leaves nxtStatusIO as it was.
    ''' </summary>
    Private Sub ClearCode()
        If Not CheckPreliminary() Then
            DisableUpload()
            Exit Sub
        End If
        caseStatusIO = nlblOut
        SetHandlerIO(2000)
    End Sub

    Private Sub ClearAllRolling()
        If Not CheckPreliminary() Then
            DisableUpload()
            Exit Sub
        End If
        caseStatusIO = 62
        SetHandlerIO(2000)
    End Sub

    ''' <summary>
    ''' Uses the value of nLabelZone as the state number, in the same pattern as ClearCode uses
    ''' nlblOut.
    ''' </summary>
    Private Sub ClearAllWireless()
        If Not CheckPreliminary() Then
            DisableUpload()
            Exit Sub
        End If
        caseStatusIO = nLabelZone
        SetHandlerIO(2000)
    End Sub

    ''' <summary>
    ''' Starts zone learning with state 31, passing 1000 instead of the 2000 used by the other
    ''' starters.
    ''' </summary>
    Private Sub StartLearn()
        If Not CheckPreliminary() Then
            DisableUpload()
            Exit Sub
        End If
        caseStatusIO = 31
        SetHandlerIO(1000)
    End Sub

#End Region   'start functions


End Class
