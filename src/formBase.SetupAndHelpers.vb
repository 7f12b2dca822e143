' Sets up the main form and supplies small helpers that read or change its controls from any
' thread. The constructor builds shared objects, runs the designer code, moves several panels and
' buttons on top of one another, and records where four group boxes start. It then calls
' SetTabPage, which rebuilds TabControl1's pages for a layout code and moves panels between
' containers. SetTabPage relies on those recorded positions to put the group boxes back for
' layouts 2 and 3. Most helpers check InvokeRequired and re-invoke themselves on the UI thread, so
' worker threads can call them directly; sdWrite and DisableUpload do not do this.
Imports System.IO.Compression
Imports System.ComponentModel
Imports System.Net.Mail
Imports System.Security.Cryptography

Partial Public Class formBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends a diagnostic message to the monitor by raising WriteRequest with MonitorWrite. It
    ''' skips the event once evMonitor is disposed, so late messages arriving during shutdown are
    ''' dropped rather than raised.
    ''' </summary>
    Sub UpdateDiag(ByRef msgdiag As String, ByVal sessionID As Integer, ByVal info As myGlobal.info)

        Dim msg1 As String = String.Empty
        Dim msg2 As String = String.Empty


        ' When called from a worker thread, the call goes through MyServerDevice.ProcDelegDiag
        ' with the same arguments, and this copy exits so the message is not handled twice.
        If Me.InvokeRequired = True Then
            Me.Invoke(MyServerDevice.ProcDelegDiag, msgdiag, sessionID, info)
            Exit Sub
        End If


        Select Case info
            Case RALRINIA.myGlobal.info.DatiRicevuti
                If evMonitor.IsDisposed = False Then RaiseEvent WriteRequest(RALRINIA.myGlobal.ActionCOM.MonitorWrite, Nothing, myGlobal.Vector.none, info, msgdiag)
            Case RALRINIA.myGlobal.info.Errore
                If evMonitor.IsDisposed = False Then RaiseEvent WriteRequest(RALRINIA.myGlobal.ActionCOM.MonitorWrite, Nothing, myGlobal.Vector.none, info, msgdiag)
            Case RALRINIA.myGlobal.info.Notifica
                If evMonitor.IsDisposed = False Then RaiseEvent WriteRequest(RALRINIA.myGlobal.ActionCOM.MonitorWrite, Nothing, myGlobal.Vector.none, info, msgdiag)
            Case RALRINIA.myGlobal.info.Null
                If evMonitor.IsDisposed = False Then RaiseEvent WriteRequest(RALRINIA.myGlobal.ActionCOM.MonitorWrite, Nothing, myGlobal.Vector.none, info, msgdiag)
            ' Connessi has an empty branch, so connection notices raise nothing; any info value
            ' not listed here raises nothing either.
            Case RALRINIA.myGlobal.info.Connessi
            Case RALRINIA.myGlobal.info.NumeroClient
                If evMonitor.IsDisposed = False Then RaiseEvent WriteRequest(RALRINIA.myGlobal.ActionCOM.MonitorWrite, Nothing, myGlobal.Vector.none, info, msgdiag)
        End Select


    End Sub
    Public Sub New()
        ' Objects the designer's handlers already use (ParUP in CheckedChanged).
        CreaOggetti()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        myClsSafeSet = New clsSafeSet(Me)
        ' Seeds entries 0 to 31 of StatusOutCopy with 51, so the array must hold at least 32
        ' entries or this loop throws.
        For ix = 0 To 31
            StatusOutCopy(ix) = 51
        Next

        ' The close button is placed exactly over the view button inside Panel5 and the view
        ' button is hidden, so the two look like one toggle in the same spot.
        btnCloseId3.Parent = Panel5
        btnCloseId3.Top = btnViewID3.Top
        btnCloseId3.Left = btnViewID3.Left
        btnCloseId3.BringToFront()
        btnCloseId3.Visible = True

        btnViewID3.Visible = False

        ' pnlId3 takes pnlStatusZone's place, but SetTabPage(0) below moves it again into pnlDiag
        ' at pnlDIn's position, and that placement is the one that lasts.
        pnlId3.Parent = Panel5
        pnlId3.Top = pnlStatusZone.Top
        pnlId3.Left = pnlStatusZone.Left
        pnlId3.BringToFront()
        pnlId3.Visible = True

        pnlStatusZone.Visible = False

        ' pnlLearn sits hidden over Panel6 inside pnlUser, ready to be shown in the same space
        ' later.
        pnlLearn.Parent = pnlUser
        pnlLearn.Top = Panel6.Top
        pnlLearn.Left = Panel6.Left
        pnlLearn.BringToFront()
        pnlLearn.Visible = False


        pnlDB.Parent = Panel1
        pnlDB.Top = lbl_Warning.Top
        pnlDB.Left = lbl_Warning.Left

        ' These positions must be captured before SetTabPage(0). For layout 0 that call moves all
        ' four group boxes onto gbx1 to gbx4, and layouts 2 and 3 need these values to put them
        ' back.
        savetop1 = gbxTimeCycle.Top
        saveleft1 = gbxTimeCycle.Left
        savetop2 = gbxSwitch.Top
        saveleft2 = gbxSwitch.Left
        savetop3 = gbxAcustic.Top
        saveleft3 = gbxAcustic.Left
        savetop4 = gbxLevel.Top
        saveleft4 = gbxLevel.Left

        'Init strutture

        TabControl1.Visible = False
        ' With TabControl1 hidden just above, SetTabPage keeps it hidden, because it restores
        ' whatever visibility it found on entry.
        SetTabPage(0)

        savePanel17Top = pnlTypeDevice.Top
        saveTabControl1Top = TabControl1.Top

        InitStringsParam(ParUP)
        InitStringsParam(ParDOWN)
        InitMyCombo()
        ' The zone label array must exist before ColorLabelZone, which writes to indices 0 to 63
        ' of lblZone_Array and lblZoneColor_Array.
        CreateLabelZoneArray()
        ColorLabelZone()
        CreaLabelOutput()
        ColorLabelOutput()
        InitClientSize(FullSize)
        ' lblC1 to lblC4 are stacked exactly on lblC0 in Panel25 with lblC0 on top. setCampo then
        ' shows one level by bringing that label to the front.
        lblC1.Parent = Panel25
        lblC1.Top = lblC0.Top
        lblC1.Left = lblC0.Left

        lblC2.Parent = Panel25
        lblC2.Top = lblC0.Top
        lblC2.Left = lblC0.Left

        lblC3.Parent = Panel25
        lblC3.Top = lblC0.Top
        lblC3.Left = lblC0.Left

        lblC4.Parent = Panel25
        lblC4.Top = lblC0.Top
        lblC4.Left = lblC0.Left

        lblC0.BringToFront()

        ' LogOff is placed under LogOn at the same spot, with LogOn brought in front.
        btnLogOff.Left = btnLogOn.Left
        btnLogOff.Top = btnLogOn.Top
        btnLogOn.BringToFront()

        ' startup is cleared only after every layout and setup step above has run.
        startup = False
    End Sub

    ''' <summary>
    ''' Rebuilds TabControl1 for a layout code. 0, 1, 10 and 11 use the INGRESSI page. 2 and 3 use
    ''' the CENTRALE HOME page. 1, 11 and 3 add pages 9 and 10. Other values leave only the DEBUG
    ''' page, if any. For example, formato 1 with Tipo2G gives pages 1, 2, 13, 6, 5, 8, 9 and 10.
    ''' </summary>
    Private Sub SetTabPage(formato As Byte)

        If Me.InvokeRequired Then
            Dim d As New SetTabPageDelegate(AddressOf SetTabPage)
            Me.Invoke(d, New Object() {formato})
        Else

            Dim saveVisible As Boolean = TabControl1.Visible
            TabControl1.Visible = False
            ' The loop bound is read once at the start, so removing index 0 that many times
            ' empties the collection whatever its size.
            For ix = 0 To TabControl1.TabPages.Count - 1
                TabControl1.TabPages.RemoveAt(0)
            Next

            If formato = 0 Or formato = 1 Or formato = 10 Or formato = 11 Then

                TabControl1.TabPages.Add(TabPage1)
                TabControl1.TabPages.Add(TabPage2)
                TabControl1.TabPages.Add(TabPage13)
                ' Index 2 is TabPage13, just added; its caption changes to INGRESSI.
                TabControl1.TabPages.Item(2).Text = " INGRESSI "
                TabControl2.Visible = False

                TabControl1.TabPages.Add(TabPage6)
                ' Pages 5 and 8 are added only for formato 0 or 1 with Tipo2G. Formato 10 with
                ' Tipo2G adds neither of them.
                If Tipo2G Then
                    If formato = 0 Or formato = 1 Then
                        TabControl1.TabPages.Add(TabPage5)
                        TabControl1.TabPages.Add(TabPage8)
                    End If
                    If formato = 11 Then
                        TabControl1.TabPages.Remove(TabPage5)
                        TabControl1.TabPages.Remove(TabPage8)
                    End If
                Else
                    TabControl1.TabPages.Remove(TabPage5)
                    TabControl1.TabPages.Remove(TabPage8)
                End If

                btnInOut.Visible = True
                pnlInOut.BringToFront()

                pnlUser.Enabled = False
                pnlAree.Parent = dg
                pnlInOut.Parent = TabPage13
                ' In these layouts the four group boxes move into pnlLight at the slots marked by
                ' gbx1 to gbx4. Layouts 2 and 3 later restore them from the positions saved in the
                ' constructor.
                gbxTimeCycle.Parent = pnlLight
                gbxSwitch.Parent = pnlLight
                gbxAcustic.Parent = pnlLight
                gbxLevel.Parent = pnlLight
                gbxTimeCycle.Top = gbx1.Top
                gbxTimeCycle.Left = gbx1.Left
                gbxSwitch.Top = gbx2.Top
                gbxSwitch.Left = gbx2.Left
                gbxAcustic.Top = gbx3.Top
                gbxAcustic.Left = gbx3.Left
                gbxLevel.Top = gbx4.Top
                gbxLevel.Left = gbx4.Left

                lblCheckSurvive.Visible = False
                lblConsecutive.Visible = False
                txtWirLife.Visible = False
                txtNumNoLife.Visible = False

                ' The output panel and pnlId3 are placed in the diagnostic panel over pnlDOut and
                ' pnlDIn. The test panel is hidden, so diagnostics replace testing in these
                ' layouts.
                pnlOut.Parent = pnlDiag
                pnlOut.Top = pnlDOut.Top
                pnlOut.Left = pnlDOut.Left

                pnlId3.Parent = pnlDiag
                pnlId3.Top = pnlDIn.Top
                pnlId3.Left = pnlDIn.Left

                pnlTest.Visible = False
                pnlDiag.Visible = True
                pnlId3.Visible = True


            End If

            ' Both 1 and 11 also pass through the block above, then add pages 9 and 10. pnlDiag
            ' and pnlTest are both moved onto TabPage9.
            If formato = 1 Or formato = 11 Then
                TabControl1.TabPages.Add(TabPage9)
                TabControl1.TabPages.Add(TabPage10)

                TabControl1.Visible = True

                pnlDiag.Parent = TabPage9
                pnlTest.Parent = TabPage9

            End If
            ' Formato 10 sets the control visible without the two extra pages.
            If formato = 10 Then
                TabControl1.Visible = True
            End If

            ' Home layout: the areas panel goes to TabPage11, the in/out panel goes to dg, and
            ' TabControl2 is shown.
            If formato = 2 Or formato = 3 Then

                TabControl1.TabPages.Add(TabPage1)
                TabControl1.TabPages.Add(TabPage2)
                TabControl1.TabPages.Add(TabPage3)
                TabControl1.TabPages.Item(2).Text = " CENTRALE HOME "
                TabControl2.Visible = True

                TabControl1.TabPages.Add(TabPage6)

                TabControl1.TabPages.Add(TabPage8)

                pnlAree.Parent = TabPage11
                pnlInOut.Parent = dg
                btnInOut.Visible = False
                pnlAree.BringToFront()

                pnlUser.Enabled = True


                ' Here pnlOut moves under pnlTest at lblposTstO's position, and the test panel,
                ' not the diagnostic panel, is shown.
                pnlOut.Parent = pnlTest
                pnlOut.Top = lblposTstO.Top
                pnlOut.Left = lblposTstO.Left

                pnlTest.Visible = True
                pnlDiag.Visible = False

                ' The saved constructor positions are restored, because the 0/1/10/11 branch may
                ' have moved these boxes to the gbx slots.
                gbxTimeCycle.Parent = pnlAree
                gbxSwitch.Parent = pnlAree
                gbxAcustic.Parent = pnlAree
                gbxLevel.Parent = pnlAree
                gbxTimeCycle.Top = savetop1
                gbxTimeCycle.Left = saveleft1
                gbxSwitch.Top = savetop2
                gbxSwitch.Left = saveleft2
                gbxAcustic.Top = savetop3
                gbxAcustic.Left = saveleft3
                gbxLevel.Top = savetop4
                gbxLevel.Left = saveleft4


                lblCheckSurvive.Visible = True
                lblConsecutive.Visible = True
                txtWirLife.Visible = True
                txtNumNoLife.Visible = True

            End If

            ' Formato 3 adds pages 9 and 10 as formato 1 and 11 do, but it does not set
            ' TabControl1.Visible itself.
            If formato = 3 Then
                TabControl1.TabPages.Add(TabPage9)
                TabControl1.TabPages.Add(TabPage10)
                pnlDiag.Parent = TabPage9
                pnlTest.Parent = TabPage9
            End If

            ' In debug mode, and after the command-line start, the DEBUG page stays.
            If myDEBUG OrElse foundcmd Then TabControl1.TabPages.Add(TabPage4)

            ' Resizing runs after the pages change, so its chkCentrale check also decides btnInOut
            ' and TabControl2 visibility, which can differ from the values set in the branches
            ' above.
            InitClientSize(FullSize)

            ' Visibility goes back to its value on entry, and this assignment is the one in effect
            ' when the method returns.
            TabControl1.Visible = saveVisible
            Label166.Left = Label179.Left
            Label166.Top = Label179.Top

        End If

    End Sub


    ''' <summary>
    ''' Shows one signal level out of five. All five labels are sent back and lblC0 is brought
    ''' forward, then the chosen label comes to the front with the fixed green color and a caption.
    ''' For example, ix = 3 shows lblC3 with "Campo BUONO". Any value outside 0 to 4, such as -1 or
    ''' 7, shows lblC0 in the active color with "Campo ?".
    ''' </summary>
    Private Sub setCampo(ix As Integer)

        fdlblOn(lblC0, True)
        fdlblOn(lblC1, False)
        fdlblOn(lblC2, False)
        fdlblOn(lblC3, False)
        fdlblOn(lblC4, False)

        Select Case ix
            Case 0

                fdlblOn(lblC0, True)
                SetThreadSafeProperty(lblC0, Function() lblC0.BackColor, ColorTranslator.FromHtml("#9ACD32"))
                SetThreadSafeProperty(lblC0, Function() lblC0.Enabled, True)
                SetThreadSafeProperty(lblCampo, Function() lblCampo.Text, "Campo MOLTO" & vbCrLf & "BASSO")

            Case 1
                fdlblOn(lblC1, True)
                SetThreadSafeProperty(lblC1, Function() lblC1.BackColor, ColorTranslator.FromHtml("#9ACD32"))
                SetThreadSafeProperty(lblC1, Function() lblC1.Enabled, True)
                SetThreadSafeProperty(lblCampo, Function() lblCampo.Text, "Campo" & vbCrLf & "BASSO")

            Case 2
                fdlblOn(lblC2, True)
                SetThreadSafeProperty(lblC2, Function() lblC2.BackColor, ColorTranslator.FromHtml("#9ACD32"))
                SetThreadSafeProperty(lblC2, Function() lblC2.Enabled, True)
                SetThreadSafeProperty(lblCampo, Function() lblCampo.Text, "Campo" & vbCrLf & "MEDIO")

            Case 3
                fdlblOn(lblC3, True)
                SetThreadSafeProperty(lblC3, Function() lblC3.BackColor, ColorTranslator.FromHtml("#9ACD32"))
                SetThreadSafeProperty(lblC3, Function() lblC3.Enabled, True)
                SetThreadSafeProperty(lblCampo, Function() lblCampo.Text, "Campo" & vbCrLf & "BUONO")

            Case 4
                fdlblOn(lblC4, True)
                SetThreadSafeProperty(lblC4, Function() lblC4.BackColor, ColorTranslator.FromHtml("#9ACD32"))
                SetThreadSafeProperty(lblC4, Function() lblC4.Enabled, True)
                SetThreadSafeProperty(lblCampo, Function() lblCampo.Text, "Campo" & vbCrLf & "OTTIMO")

            Case Else
                fdlblOn(lblC0, True)
                SetThreadSafeProperty(lblC0, Function() lblC0.BackColor, ColorTranslator.FromHtml(active))
                SetThreadSafeProperty(lblC0, Function() lblC0.Enabled, True)
                SetThreadSafeProperty(lblCampo, Function() lblCampo.Text, "Campo ?")
        End Select

    End Sub
    ''' <summary>
    ''' MyF_ClientSizeChanged
    ''' riorganizza la finestra
    '''     Panel1       pannello stato (luci verdi e luci rosse )
    '''     TabControl1  pannello configurazioni
    '''     TabControl2  per selezione gestione ingressi/uscite
    '''             TABPAGE3 gestione ingressi/uscite per Centrale
    '''             TABPAGE11 per gestione per configurazione Zone --> uniformare
    '''     Panel39      sinistra posizione pulsanti
    '''     Nella versione compatta ridotta, TabControl2, formPanelZone(dg.Form(2)), sono parenti di TabControl1
    ''' </summary>
    ''' <param name="full"></param>
    Private Sub InitClientSize(full As Object)

        ' Full layout places TabControl1 to the right of Panel30 and widens the client area to fit
        ' Panel39 as well. The compact layout hides Panel10, Panel14 and Panel30 and moves
        ' TabControl1, Panel39 and Panel38 to btnReduce.Width + 1 from the left edge.
        If CBool(full) Then

            TabControl1.Top = Panel38.Top + Panel38.Height + 4
            TabControl1.Left = Panel30.Left + Panel30.Width + 3
            Me.ClientSize = New System.Drawing.Size(Panel30.Left + Panel30.Width + 3 + Panel39.Width, Panel30.Top + Panel30.Height)

            Panel39.Left = Panel30.Left + Panel30.Width + 3
            Panel38.Left = Panel39.Left
            Panel10.Visible = True
            Panel14.Visible = True
            Panel30.Visible = True

        Else
            TabControl1.Top = Panel38.Top + Panel38.Height + 4
            TabControl1.Left = btnReduce.Width + 1
            Me.ClientSize = New System.Drawing.Size(Panel30.Left + Panel39.Width, Panel30.Top + Panel30.Height)

            Panel10.Visible = False
            Panel14.Visible = False
            Panel30.Visible = False

            Panel39.Left = btnReduce.Width + 1
            Panel38.Left = Panel39.Left
            btnExpand.BringToFront()

        End If

        TabControl2.Left = 0
        ' With chkCentrale checked, TabControl2 is shown and pnlInOut goes behind it; unchecked,
        ' the reverse holds.
        If chkCentrale.Checked Then
            'di default non disegna l'area
            btnInOut.Visible = False
            pnlInOut.SendToBack()
            TabControl2.Visible = True

        Else

            btnInOut.Visible = True
            pnlInOut.BringToFront()
            TabControl2.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Closes the form on its own thread and returns True. Any exception writes a warning to
    ''' lbl_Warning, and the function then ends without a Return, so it yields the default False.
    ''' </summary>
    Private Function closeForm(myControl As System.Windows.Forms.Form) As Boolean
        Try
            If myControl.InvokeRequired Then
                Dim d As New clF(AddressOf closeForm)
                Return CBool(myControl.Invoke(d, New Object() {myControl}))
            Else
                myControl.Close()
                Return True
            End If
        Catch ex As System.UnauthorizedAccessException
            WrWarn("Form Aree e Zone Chiuso per sicurezza")
        Catch ex As System.InvalidOperationException
            WrWarn("Form Aree e Zone Chiuso per sicurezza")
        Catch ex As Exception
            WrWarn("Form Aree e Zone Chiuso per sicurezza")
        End Try
    End Function

    ''' <summary>
    ''' Sets a label's tooltip, moving the call onto the label's UI thread when needed;
    ''' fWrTextToolTip below does the same for a TextBox.
    ''' </summary>
    Private Sub fWrToolTip(myControl As Windows.Forms.Label, TT As Windows.Forms.ToolTip, newtxt As String)

        If myControl.InvokeRequired Then
            Dim d As New dWTT(AddressOf fWrToolTip)
            myControl.Invoke(d, New Object() {myControl, TT, newtxt})
        Else
            TT.SetToolTip(myControl, newtxt)
        End If
    End Sub

    Private Sub fWrTextToolTip(myControl As Windows.Forms.TextBox, TT As Windows.Forms.ToolTip, newtxt As String)

        If myControl.InvokeRequired Then
            Dim d As New delWTT(AddressOf fWrTextToolTip)
            myControl.Invoke(d, New Object() {myControl, TT, newtxt})
        Else
            TT.SetToolTip(myControl, newtxt)
        End If
    End Sub

    ''' <summary>
    ''' Returns the combo box's SelectedIndex, which is -1 when nothing is selected.
    ''' </summary>
    Private Function fdRdIxCb(myobj As Windows.Forms.ComboBox) As Integer

        If myobj.InvokeRequired Then
            Return CInt(myobj.Invoke(New Func(Of ComboBox, Integer)(AddressOf fdRdIxCb), New Object() {myobj}))
        Else
            Return myobj.SelectedIndex
        End If
    End Function


    Private Function fdRdTxtProp(txtobj As Windows.Forms.TextBox) As String

        If txtobj.InvokeRequired Then
            Dim d As New dRdTxtProp(AddressOf fdRdTxtProp)
            Return CStr(txtobj.Invoke(d, New Object() {txtobj}))
        Else
            Return txtobj.Text
        End If
    End Function

    ''' <summary>
    ''' Legge il contenuto del campo di una textbox .text
    ''' Dall'esterno chiamare RdText(textbox.text)
    ''' </summary>
    ''' <param name="tb"></param>
    ''' <returns></returns>
    Private Function RdText(ByVal tb As TextBox) As String
        ' A worker-thread call is sent to the UI thread and its result returned. The Return inside
        ' the If stops the direct read below from also running off-thread.
        If tb.InvokeRequired Then

            Return CStr(tb.Invoke(New TextDelegate(AddressOf RdText), New Object() {tb}))
        End If
        Return tb.Text
    End Function

    ''' <summary>
    '''  Scrive il contenuto del campo Testo in una label.text o una textbox.text
    '''  Dall'esterno chiamare sdWrite(label.text,testo)
    '''                        o sdWrite(textbox.text,testo)
    ''' </summary>
    ''' <param name="myControl"></param>
    ''' <param name="myText"></param>
    Public Sub sdWrite(myControl As Object, ByRef myText As String)

        ' Writes directly without marshaling, so it must be called on the UI thread. Controls that
        ' are neither TextBox nor Label are ignored, and myText is never changed despite ByRef.
        If TypeOf (myControl) Is TextBox Then ' è un textbox
            CType(myControl, TextBox).Text = myText
        ElseIf TypeOf (myControl) Is Label Then ' è una label
            CType(myControl, Label).Text = myText
        End If

    End Sub

    ''' <summary>
    ''' Scrive preferibilmente le informazioni di errore nella label lbl_Warning
    ''' Dall'esterno chiamare WrWarn("questo è il messaggio")
    ''' </summary>
    ''' <param name="msg"></param>
    ''' <remarks></remarks>
    Public Sub WrWarn(msg As String)
        ' Safe to call from any thread; each call replaces the previous warning text rather than
        ' appending to it.
        If lbl_Warning.InvokeRequired Then
            Dim d As New WrLoc(AddressOf WrWarn)
            lbl_Warning.Invoke(d, New Object() {msg})
        Else
            lbl_Warning.Text = msg
        End If
    End Sub

    Private Delegate Sub Enab()
    ''' <summary>
    ''' Enables the write button and colors its border, marking that there is data to upload.
    ''' DisableUpload below reverses both, but it has no Invoke check, so it must run on the UI
    ''' thread.
    ''' </summary>
    Private Sub EnableUpload()
        If btnWrite.InvokeRequired = True Then
            Dim d As New Enab(AddressOf EnableUpload)
            btnWrite.Invoke(d)
        Else
            btnWrite.Enabled = True
            btnWrite.FlatAppearance.BorderColor = Color.OrangeRed
        End If
    End Sub

    Private Sub DisableUpload()
        btnWrite.Enabled = False
        btnWrite.FlatAppearance.BorderColor = Color.Gainsboro
    End Sub
    ''' <summary>
    ''' Colora il Pannello Indicante Sync
    ''' </summary>
    ''' <param name="front"></param>
    Private Sub fdPictUsbOn(front As Boolean)

        ' front = True raises the blue USB button above its siblings; False sends it behind them,
        ' leaving whatever control shares its spot visible.
        If btnUsb_Blue.InvokeRequired = True Then
            Dim d As New dPictUsbOn(AddressOf fdPictUsbOn)
            btnUsb_Blue.Invoke(d, New Object() {front})
        Else
            If front Then
                btnUsb_Blue.BringToFront()

            Else
                btnUsb_Blue.SendToBack()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Colora ImageLabel
    ''' </summary>
    ''' <param name="myobj"></param>
    ''' <param name="front"></param>
    Private Sub fdlblOn(myobj As Label, front As Boolean)

        ' Z-order only: visibility and color are left unchanged. setCampo relies on this to choose
        ' which stacked level label shows.
        If myobj.InvokeRequired = True Then
            Dim d As New dlblOn(AddressOf fdlblOn)
            myobj.Invoke(d, New Object() {myobj, front})
        Else
            If front Then
                myobj.BringToFront()

            Else
                myobj.SendToBack()

            End If
        End If

    End Sub

    ''' <summary>
    ''' Abilita o disabilita un gruppo box
    ''' </summary>
    ''' <param name="myControl"></param>
    ''' <param name="action"></param>
    Private Sub fdGpBx(myControl As Windows.Forms.GroupBox, action As Boolean)

        If myControl.InvokeRequired Then
            Dim d As New dGpBx(AddressOf fdGpBx)
            myControl.Invoke(d, New Object() {myControl, action})
        Else
            myControl.Enabled = action
        End If

    End Sub
    ''' <summary>
    ''' Abilita o disabilita check box
    ''' </summary>
    ''' <param name="myControl"></param>
    ''' <param name="action"></param>
    Private Sub fdChkChk(myControl As Windows.Forms.CheckBox, action As Boolean)

        If myControl.InvokeRequired Then
            Dim d As New dChkChk(AddressOf fdChkChk)
            myControl.Invoke(d, New Object() {myControl, action})
        Else
            myControl.Checked = action
        End If

    End Sub
    ''' <summary>
    ''' Reads the check state, marshaling to the UI thread and unboxing the Invoke result when
    ''' called from another thread.
    ''' </summary>
    Private Function fdRdChkChk(myControl As Windows.Forms.CheckBox) As Boolean
        Dim ret As Boolean
        If myControl.InvokeRequired Then
            Dim d As New dRdChk(AddressOf fdRdChkChk)
            ret = CBool(myControl.Invoke(d, New Object() {myControl}))
        Else
            ret = myControl.Checked
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Abilita/Disabilita un radio button
    ''' </summary>
    ''' <param name="myControl"></param>
    ''' <param name="action"></param>
    Private Sub fdRbRb(myControl As Windows.Forms.RadioButton, action As Boolean)

        If myControl.InvokeRequired Then
            Dim d As New dRbRb(AddressOf fdRbRb)
            myControl.Invoke(d, New Object() {myControl, action})
        Else
            myControl.Checked = action
        End If

    End Sub


    ''' <summary>
    ''' Marks all 64 zones, indices 0 to 63, as not available. Each stored color in
    ''' lblZoneColor_Array and each label's BackColor get the same value.
    ''' </summary>
    Private Sub ColorLabelZone()
        For ix = 0 To 63 ' max Zone
            lblZoneColor_Array(ix) = ColorTranslator.FromHtml(notavailable)
            lblZone_Array(ix).BackColor = ColorTranslator.FromHtml(notavailable)
        Next
    End Sub


End Class
