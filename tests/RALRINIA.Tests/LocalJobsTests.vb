Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports RALRINIA

''' <summary>The main window's local jobs, each from the program's start (no board).</summary>
<Collection("UI")>
Public Class LocalJobsTests

    ''' <summary>Runs a job on the main window as the program opens it (its default instance, which other
    ''' forms use): Show, TimerStart's tick, then the job.</summary>
    Private Shared Sub Job(body As Action(Of formBase), Optional collaudo As Boolean = False)
        Ui.Run(Sub()
                   ' The default instance is used rather than a new formBase, and Collaudo is set
                   ' before Show so the start-up already sees the test mode.
                   Dim f = RALRINIA.My.MyProject.Forms.formBase
                   Try
                       f.Collaudo = collaudo
                       f.Show()
                       ' The body runs only once startup is false, that is, after the start-up
                       ' work has finished.
                       TestBoard.WaitFor(Function() Not f.startup)
                       body(f)
                   Finally
                       ' Close sits in Finally so a failing body still closes the default instance
                       ' before the next test.
                       f.Close()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' A key counts as refused when the form's KeyPress handling sets Handled; for example, "x"
    ''' typed in txtMaxDay returns True.
    ''' </summary>
    Private Shared Function Refused(c As Control, ch As Char) As Boolean
        Dim e As New KeyPressEventArgs(ch)
        ' e is an object, so whatever the form's handlers set in Handled can be read back after
        ' the call.
        Raise(c, "OnKeyPress", e)
        Return e.Handled
    End Function

    ''' <summary>Runs act and answers the message box it shows; returns the box's title and texts.</summary>
    Private Shared Function Box(act As Action, Optional answer As DialogResult = DialogResult.OK) As String
        ' seen stays Nothing if no modal form opens while act runs.
        Dim seen As String = Nothing
        ' A Forms Timer ticks on this thread's message loop, so it still fires while the modal box
        ' opened by act pumps messages; Using disposes it once act has returned.
        Using t As New Windows.Forms.Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   Dim b = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Modal)
                                   If b Is Nothing Then Return
                                   ' Stopped first, so that later ticks do not answer again.
                                   t.Stop()
                                   ' The title is followed by every private instance String field
                                   ' of the box, read by reflection, so that Contains checks can
                                   ' match the message text.
                                   seen = b.Text & String.Concat(b.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).
                                       Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) x.GetValue(b)))
                                   ' Setting DialogResult on a modal form closes it, which lets
                                   ' act return.
                                   b.DialogResult = answer
                               End Sub
            t.Start()
            act()
        End Using
        Return seen
    End Function

    ''' <summary>
    ''' Each page is selected in turn and must contain, at any depth, the control expected under its
    ''' trimmed title. Matched titles are removed, so Assert.Empty fails if an expected page never
    ''' showed. A page title that is missing from expect throws.
    ''' </summary>
    Private Shared Sub Walk(tabs As TabControl, expect As Dictionary(Of String, Control))
        For Each p As TabPage In tabs.TabPages
            tabs.SelectedTab = p
            Ui.Click(tabs)
            Assert.True(p.Contains(expect(p.Text.Trim())), p.Text)
            expect.Remove(p.Text.Trim())
        Next
        Assert.Empty(expect)
    End Sub

    <Fact>
    Public Sub TabsOpenInBothViewsTestTabIsCollaudoInTestModeAndWindowExpands()
        Job(Sub(f)
                ' Ticked, chkCentrale gives the CENTRALE HOME and SMS UTENTE pages. With
                ' collaudo:=True, the COLLAUDO page holds pnlCollaudo; in the plain view it holds
                ' pnlDiag.
                f.chkCentrale.Checked = True
                Walk(f.TabControl1, New Dictionary(Of String, Control) From {{"RETI  E VETTORI", f.pnlApnIp}, {"RUBRICA GSM-SMS", f.GroupBox10},
                     {"CENTRALE HOME", f.TabControl2}, {"USCITE-NOTIFICHE-TAMPER", f.dgwOut}, {"SMS UTENTE", f.pnlSMS}, {"COLLAUDO", f.pnlCollaudo}, {"SERVICE", f.pnlService}})
                Walk(f.TabControl2, New Dictionary(Of String, Control) From {{"IMPOSTAZIONI GENERALI", f.pnlAree}, {"TELECOMANDI UTENTE ED ESPANSIONI", f.pnlUser}})
                ' The plain view: INGRESSI with its 16 inputs, the CID column found by its name.
                f.chkCentrale.Checked = False
                Walk(f.TabControl1, New Dictionary(Of String, Control) From {{"RETI  E VETTORI", f.pnlApnIp}, {"RUBRICA GSM-SMS", f.GroupBox10},
                     {"INGRESSI", f.dgw1}, {"USCITE-NOTIFICHE-TAMPER", f.dgwOut}, {"COLLAUDO", f.pnlDiag}, {"SERVICE", f.pnlService}})
                Assert.Equal(16, f.dgw1.Rows.Count)
                Assert.True(f.dgw1.Columns("Column2").Visible)
                ' The narrow width is kept so that expanding can be shown to widen the window and
                ' reducing to bring it back.
                Dim narrow = f.ClientSize.Width
                Ui.Click(f.btnExpand)
                ' And, not AndAlso: both conditions are evaluated and both must hold.
                Assert.True(f.Panel30.Visible And f.ClientSize.Width > narrow)
                Ui.Click(f.btnReduce)
                Assert.False(f.Panel30.Visible Or f.ClientSize.Width > narrow)
            End Sub, collaudo:=True)
    End Sub

    <Fact>
    Public Sub FactoryDefaultsUndoAndTheInputAndOutputPresets()
        Job(Sub(f)
                ' A non-default value is typed so the click on txtPack has to restore the default
                ' of 22.
                f.txtWaitGsmResponse.Text = "5"
                Ui.Click(f.txtPack)
                Assert.Equal("22", f.txtWaitGsmResponse.Text)
                ' btn24HNA changes input 0 in two places, the grid cell (md2) and ParUP.InputMode
                ' (2), and undo must restore both.
                Ui.Click(f.btn24HNA)
                Assert.Equal(inmod.md2, f.dgw1.Rows(0).Cells(2).Value)
                Assert.Equal(2, CInt(f.ParUP.InputMode(0)))
                ' Nothing read yet: undo goes back to the parameters of Load.
                Ui.Click(f.btnClearModif)
                Assert.Equal(inmod.md1, f.dgw1.Rows(0).Cells(2).Value)
                Assert.Equal(1, CInt(f.ParUP.InputMode(0)))
                ' Row 3, column 1 is overwritten with 9 so that btnUnoUno has something to put
                ' back to "4".
                f.dgw1.Rows(3).Cells(1).Value = "9"
                Ui.Click(f.btnUnoUno)
                Assert.Equal("4", f.dgw1.Rows(3).Cells(1).Value)
                f.dgw1.Rows(3).Cells(5).Value = "100"
                Ui.Click(f.btnDefaultIngressi)
                Assert.Equal("0", f.dgw1.Rows(3).Cells(5).Value)
                ' Output 5 is set to md3 first, so btnAllOutOpen is shown to change it to md2.
                f.dgwOut.Rows(5).Cells(1).Value = outmod.md3
                Ui.Click(f.btnAllOutOpen)
                Assert.Equal(outmod.md2, f.dgwOut.Rows(5).Cells(1).Value)
            End Sub)
    End Sub

    <Fact>
    Public Sub InputGridResetsFilterTimesAndContactIdsOutOfRange()
        Job(Sub(f)
                ' Each triple holds a column, the typed value and the value expected after the
                ' edit. Filter time 3500 in column 5 is reset to "0". In column 11, "99" and "abc"
                ' both become "130", while "555" is kept.
                For Each c In {({5, "3500", "0"}), ({11, "99", "130"}), ({11, "abc", "130"}), ({11, "555", "555"})}
                    f.dgw1.Rows(0).Cells(c(0)).Value = c(1)
                    ' Setting Value from code does not end an edit, so CellEndEdit is raised by
                    ' name to run the program's range check.
                    Raise(f.dgw1, "OnCellEndEdit", New DataGridViewCellEventArgs(c(0), 0))
                    Assert.Equal(c(2), CStr(f.dgw1.Rows(0).Cells(c(0)).Value))
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub UsersKeepNameAndPasswordAndClearAllPasswordsOnYes()
        Job(Sub(f)
                f.chkCentrale.Checked = True
                ' A SelectedIndex set from code does not raise SelectionChangeCommitted, so pick
                ' raises it by name so the program loads the chosen user.
                Dim pick = Sub(i As Integer)
                               f.cboNbrUser.SelectedIndex = i
                               Raise(f.cboNbrUser, "OnSelectionChangeCommitted", EventArgs.Empty)
                           End Sub
                pick(2)
                f.txtNameUser.Text = "MARIO" : f.txtPwdUser.Text = "1234" : f.chkUser1.Checked = True
                ' Validated is raised so the program stores the typed password and name with user
                ' 2 before switching users.
                Raise(f.txtPwdUser, "OnValidated", EventArgs.Empty)
                pick(0)
                Assert.NotEqual("MARIO", f.txtNameUser.Text)
                Assert.False(f.chkUser1.Checked)
                pick(2)
                Assert.Equal("MARIO1234", f.txtNameUser.Text & f.txtPwdUser.Text)
                ' a ticked panic box is stored with the user
                Assert.True(f.chkUser1.Checked)
                ' Answering Yes clears the password shown and every stored one, as the next line
                ' checks for user 2, while the name MARIO is kept.
                Assert.Contains("TUTTE LE PASSWORD SARANNO CANCELLATE", Box(Sub() Ui.Click(f.btnClearPwdUser), DialogResult.Yes))
                Assert.Equal("", f.txtPwdUser.Text & f.ParUP.UsersPassword(2))
                Assert.Equal("MARIO", f.ParUP.NameUsers(2))
            End Sub)
    End Sub

    <Fact>
    Public Sub NetworkTabPinAlwaysOnIotAndPerseoInputs()
        Job(Sub(f)
                ' The mask is noted so the PictureBox6 click can be shown to change
                ' txtConfermaPin's mask.
                Dim masked = f.txtPin.PasswordChar
                Ui.Click(f.PictureBox6)
                Assert.NotEqual(masked, f.txtConfermaPin.PasswordChar)
                f.txtPin.Text = "1234" : f.txtConfermaPin.Text = "1234"
                Ui.Click(f.btnConferma)
                Assert.Equal("PIN OK!", f.lbl_Warning.Text)
                ' A confirmation that no longer matches must give the error and clear txtPin.
                f.txtConfermaPin.Text = "4321"
                Ui.Click(f.btnConferma)
                Assert.StartsWith("PIN ERRATO!", f.lbl_Warning.Text)
                Assert.Equal("", f.txtPin.Text)
                ' GPRS and LAN always-on are on after the start: off, then on again.
                f.chkGprsAlwaysOn.Checked = False
                Assert.Equal("Massima durata di una connessione [sec]", f.lblMaxExchange.Text)
                f.chkGprsAlwaysOn.Checked = True
                ' Turning GPRS always-on back on puts 24 in txtMaxGprsData.
                Assert.Equal("24", f.txtMaxGprsData.Text)
                f.chkLanAlwaysOn.Checked = False
                ' Turning LAN always-on off puts 180 in txtMaxLanData.
                Assert.Equal("180", f.txtMaxLanData.Text)
                f.txtLanKeepAlive.Text = ""
                ' An emptied keep-alive field gets 60 when LAN always-on is turned back on.
                f.chkLanAlwaysOn.Checked = True
                Assert.Equal("60", f.txtLanKeepAlive.Text)
                f.txtMaxDay.Text = "5"
                ' Choosing rbGold replaces the typed 5 with 140.
                f.rbGold.Checked = True
                Assert.Equal("140", f.txtMaxDay.Text)
                ' txtMaxDay refuses letters and takes digits; And evaluates both calls.
                Assert.True(Refused(f.txtMaxDay, "x"c) And Not Refused(f.txtMaxDay, "7"c))
                ' The IoT account takes hex digits; with rbU decimal ones only.
                f.rbU.Checked = False
                Assert.True(Refused(f.txtAccountIOT, "G"c) And Not Refused(f.txtAccountIOT, "b"c))
                f.rbU.Checked = True
                Assert.True(Refused(f.txtAccountIOT, "b"c))
                f.cmbImpPerseo.SelectedIndex = 3
                f.cmbTampintPerseo.SelectedIndex = 5
                f.cmbTampextPerseo.SelectedIndex = 6
                f.cmbPanicPerseo.SelectedIndex = 4
                ' mapInputForId3 entries 64 to 69 are checked. The first three all follow
                ' cmbImpPerseo (3), then come 5, 6 and 4 from the tamper and panic choices.
                Assert.Equal({3, 3, 3, 5, 6, 4}, Enumerable.Range(64, 6).Select(Function(i) CInt(f.ParUP.mapInputForId3(i))))
            End Sub)
    End Sub

    <Fact>
    Public Sub IotDiagramAndHelpBoxesShowTheirText()
        Job(Sub(f)
                Ui.Click(f.Button14)
                ' Single also proves that exactly one SchemaIOT is open.
                Dim s = Application.OpenForms.OfType(Of SchemaIOT)().Single()
                TestBoard.WaitFor(Function() s.TextBox2.Focused)
                ' A second click must reuse the open diagram, not open another, and leave the
                ' focus on TextBox2.
                Ui.Click(f.Button14)
                Assert.Same(s, Application.OpenForms.OfType(Of SchemaIOT)().Single())
                Assert.NotEqual("", s.TextBox1.Text)
                Assert.NotNull(s.PictureBox1.BackgroundImage)
                Assert.True(s.TextBox2.Focused)
                s.Close()
                ' Each help button is paired with a text its message box must contain; Box answers
                ' every box with OK.
                For Each h In {(f.Button15, "BISTABILI"), (f.Button3, "SERVICE CON SMS"), (f.Button10, "EMERGENZA PER UPLOAD"),
                               (f.Button2, "SCANSIONE CELLE GSM"), (f.Button5, "IoT ULTRA NARROW BAND")}
                    Assert.Contains(h.Item2, Box(Sub() Ui.Click(h.Item1)))
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub ContactIdListShowsTheFileReadsAgainAndTellsWhenItIsMissing()
        ' Where formCODICI looks (under Mono the Documents folder is $HOME); put there as the installer does.
        Dim path = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "TorvaDor\RALRINIA-IOT\Database", "CodiceIDP.txt")
        ' made and madeDir record what the test itself creates, so the Finally removes only those.
        Dim made = Not IO.File.Exists(path), madeDir = Not IO.Directory.Exists(IO.Path.GetDirectoryName(path))
        If made Then
            Dim src = AppDomain.CurrentDomain.BaseDirectory
            ' The test climbs from its base directory until it finds a folder holding
            ' src/Files/Database/CodiceIDP.txt, the source of the copy.
            Do Until IO.File.Exists(IO.Path.Combine(src, "src/Files/Database/CodiceIDP.txt"))
                src = IO.Path.GetDirectoryName(src.TrimEnd("/"c))
            Loop
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
            IO.File.Copy(IO.Path.Combine(src, "src/Files/Database/CodiceIDP.txt"), path)
        End If
        Try
            Job(Sub(f)
                    f.chkIOT.Checked = True
                    Ui.Click(f.Button6)
                    Dim c = Application.OpenForms.OfType(Of formCODICI)().Single()
                    Assert.Equal(IO.File.ReadAllText(path), c.TextBox1.Text)
                    ' The file is moved aside to make the next read fail, and the Finally moves it
                    ' back even if an assert fails.
                    IO.File.Move(path, path & ".away")
                    Try
                        Ui.Click(c.btnReadCode)
                        Assert.Equal("", c.TextBox1.Text)
                        Assert.Equal("PROBLEMI IN LETTURA DEL FILE ""CodiceIDP.text""", c.lbl_Warning.Text)
                    Finally
                        IO.File.Move(path & ".away", path)
                    End Try
                    ' With the file back, a second read must show its text again.
                    Ui.Click(c.btnReadCode)
                    Assert.Equal(IO.File.ReadAllText(path), c.TextBox1.Text)
                    c.Close()
                End Sub)
        Finally
            If made Then IO.File.Delete(path)
            If madeDir Then IO.Directory.Delete(IO.Path.GetDirectoryName(path))
        End Try
    End Sub

    <Fact>
    Public Sub ClosingStopsTheServiceServer()
        ' Port 0 lets the system choose a free port. The listener is stopped at once so the
        ' program can bind that port.
        Dim free As New TcpListener(IPAddress.Loopback, 0)
        free.Start()
        Dim port = CType(free.LocalEndpoint, IPEndPoint).Port
        free.Stop()
        ' bind succeeds only while nothing holds the port.
        Dim bind = Sub()
                       Dim l As New TcpListener(IPAddress.Loopback, port)
                       l.Start()
                       l.Stop()
                   End Sub
        Job(Sub(f)
                Ui.Click(f.btnWeb_Gray)
                f.lsbIP.SelectedItem = "127.0.0.1"
                f.txtPortDevice.Text = port.ToString
                Ui.Click(f.btnSocket)
                ' While the service server runs, binding the same port throws SocketException.
                Assert.Throws(Of SocketException)(bind)
                ' Closing from the menu must dispose the form and free the port, so bind then
                ' succeeds.
                f.CloseToolStripMenuItem1.PerformClick()
                Assert.True(f.IsDisposed)
                bind()
            End Sub)
    End Sub
End Class
