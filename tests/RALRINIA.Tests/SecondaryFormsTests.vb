Imports System.Windows.Forms
Imports RALRINIA

''' <summary>formWireless, Dialog1-4 and formZone, opened from formBase.</summary>
<Collection("UI")>
Public Class SecondaryFormsTests

    ''' <summary>
    ''' The main form shown and past its start-up: the (thread's) default instance, as in the
    ''' program, since the secondary forms reach it as formBase.
    ''' </summary>
    Friend Shared Function Started() As formBase
        Dim f = Global.RALRINIA.My.MyProject.Forms.formBase
        f.Show()
        TestBoard.WaitFor(Function() Not f.startup)
        Return f
    End Function

    ''' <summary>Closes formBase and the windows it opened.</summary>
    Private Shared Sub Done()
        For Each x In Application.OpenForms.Cast(Of Form)().Where(Function(o) Not o.InvokeRequired).ToList()
            x.Close()
        Next
    End Sub

    ''' <summary>Runs action; each modal box or dialog that opens meanwhile is answered by answer. Returns them.</summary>
    Private Shared Function Modal(answer As Func(Of Form, DialogResult), action As Action) As List(Of Form)
        Dim seen As New List(Of Form)
        Using t As New Windows.Forms.Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each m In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso Not seen.Contains(x)).ToList()
                                       seen.Add(m)
                                       m.DialogResult = answer(m)
                                   Next
                               End Sub
            t.Start()
            action()
        End Using
        Return seen
    End Function

    ''' <summary>The next W the board took, reads between skipped: its tag (Nothing after ms), its value in v.</summary>
    Private Shared Function NextW(b As TestBoard, Optional ByRef v As Byte() = Nothing, Optional ms As Integer = 3000) As String
        Do
            Dim r = b.NextReq(ms)
            If r Is Nothing Then Return Nothing
            If r.Cmd = "W"c Then v = r.Data : Return r.Tag
        Loop
    End Function

    ''' <summary>The program's read of the parameters, MUTE first, taken until it asks no more.</summary>
    Private Shared Sub Reread(b As TestBoard)
        Assert.Equal("MUTE", NextW(b))
        Do While b.NextReq(1000) IsNot Nothing : Loop
    End Sub

    <Fact>
    Public Sub WirelessDeletesClearsAndReloads()
        Ui.Run(Sub()
                   Dim f = Started()
                   Try
                       Using b = TestBoard.OnWeb(f)
                           ' After a read: slot 40 (zone 9) holds a sensor.
                           f.ParDOWN.WirelessType(40) = CByte(f.ParDOWN.typeSensor)
                           f.ParDOWN.IDWireless(40) = &H1234ABCDUI
                           f.ParUP = CType(f.ParDOWN.Clone(), MyParam)
                           Ui.Click(f.btnWireless)
                           Dim w = Application.OpenForms.OfType(Of formWireless)().Single()
                           Assert.Equal("1234ABCD", w.dgvWireless.Rows(40).Cells(4).Value)
                           Dim yes = Function(m As Form) DialogResult.Yes

                           ' No device chosen: a message, nothing sent.
                           Assert.Single(Modal(Function(m) DialogResult.OK, Sub() Ui.Click(w.btnClearCode)))
                           Assert.Null(b.NextReq(500))
                           ' The chosen device: WSex with its ID, then the program reads again.
                           w.dgvWireless.Rows(40).Selected = True
                           Modal(yes, Sub() Ui.Click(w.btnClearCode))
                           Dim v As Byte() = Nothing
                           Assert.Equal("WSex", NextW(b, v))
                           Assert.Equal(BitConverter.GetBytes(&H1234ABCDUI), v)
                           Reread(b)

                           Modal(yes, Sub() Ui.Click(w.btnClearRolling))
                           Assert.Equal("WSrs", NextW(b))
                           Modal(yes, Sub() Ui.Click(w.btnClearAll))
                           Assert.Equal("WSID", NextW(b, v))
                           Assert.Equal(New Byte(351) {}, v)
                           Assert.Equal("WSLk", NextW(b, v))
                           Assert.Equal(New Byte(439) {}, v)
                           TestBoard.WaitFor(Function() False, 0.3) ' the ack taken
                           Ui.Click(w.btnReload)
                           Reread(b)

                           ' Closed, it opens anew with the data.
                           Ui.Click(w.btnClose)
                           Assert.True(w.IsDisposed)
                           Ui.Click(f.btnWireless)
                           Dim w2 = Application.OpenForms.OfType(Of formWireless)().Single()
                           Assert.NotSame(w, w2)
                           Assert.Equal("1234ABCD", w2.dgvWireless.Rows(40).Cells(4).Value)
                       End Using
                   Finally
                       Done()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub DialogsOpenFromTheirButtons()
        Ui.Run(Sub()
                   Dim f = Started()
                   Try
                       ' Contact-ID account: OK puts the typed account in txtAccountIOT.
                       f.txtCodice.Text = "4321"
                       f.txtAccountIOT.Text = "99"
                       Dim typed = "1234"
                       Dim okWith = Function(m As Form) As DialogResult
                                        CType(m, Dialog1).TextBox2.Text = typed
                                        Return DialogResult.OK
                                    End Function
                       Dim d = Modal(okWith, Sub() Ui.Click(f.btnInfoCID)).Single()
                       Assert.IsType(Of Dialog1)(d)
                       Assert.Equal("4321", CType(d, Dialog1).TextBox1.Text)
                       Assert.Equal("1234", f.txtAccountIOT.Text)
                       ' Cancel leaves it; a too long account is refused with a warning.
                       typed = "5678"
                       Modal(Function(m) DialogResult.Cancel, Sub() Ui.Click(f.btnInfoCID))
                       Assert.Equal("1234", f.txtAccountIOT.Text)
                       typed = "123456"
                       Modal(okWith, Sub() Ui.Click(f.btnInfoCID))
                       Assert.Equal("1234", f.txtAccountIOT.Text)
                       Assert.Contains("SUPERA I LIMITI", f.lbl_Warning.Text)

                       ' The notes: inputs (btnAlert), APN (btnInfoApn), APN menu item (shown by TextBox4's double-click).
                       Raise(f.TextBox4, "OnDoubleClick", EventArgs.Empty)
                       Dim notes = Modal(Function(m) DialogResult.OK, Sub()
                                                                        Ui.Click(f.btnAlert)
                                                                        Ui.Click(f.btnInfoApn)
                                                                        f.InfoAPNToolStripMenuItem.PerformClick()
                                                                    End Sub)
                       Assert.Equal({GetType(Dialog2), GetType(Dialog3), GetType(Dialog4)}, notes.Select(Function(x) x.GetType()))
                   Finally
                       Done()
                   End Try
               End Sub)
    End Sub

    ''' <summary>Typing in a box: its text, and the key that marks the field as changed.</summary>
    Private Shared Sub Type(t As TextBox, text As String)
        t.Text = text
        Raise(t, "OnKeyPress", New KeyPressEventArgs(text.Last()))
    End Sub

    ''' <summary>formZone opened from formBase (btnSynoptic), the board on the web link; before runs first.</summary>
    Private Shared Sub WithZone(job As Action(Of formBase, TestBoard, formZone), Optional before As Action(Of formBase) = Nothing)
        Ui.Run(Sub()
                   Dim f = Started()
                   Try
                       Using b = TestBoard.OnWeb(f)
                           before?.Invoke(f)
                           Ui.Click(f.btnSynoptic)
                           job(f, b, Application.OpenForms.OfType(Of formZone)().Single())
                       End Using
                   Finally
                       Done()
                   End Try
               End Sub)
    End Sub

    ''' <summary>After a read: zones 2-4 on, 2 in area A, 3 on 24 hours, 4 SOS; zone 1 off.</summary>
    Private Shared Sub ZonesAfterARead(f As formBase)
        With f.ParDOWN
            .InputMode(0) = CByte(.Disabled)
            For i = 1 To 3
                .InputMode(i) = CByte(.NormalClose)
            Next
            .InputFunction(1) = CByte(.Classic)
            .maskAreaA(1) = CByte(.valInOr)
            .maskAreaB(1) = CByte(.valNot)
            .InputFunction(2) = CByte(.Hour24)
            .InputFunction(3) = CByte(.Panic)
            .timFiltraOn(1) = 7
        End With
        f.ParUP = CType(f.ParDOWN.Clone(), MyParam)
    End Sub

    <Fact>
    Public Sub ZoneShowsTheBoardZonesAndSendsTheChangedOnesOnOk()
        WithZone(Sub(f, b, z)
                     Assert.False(f.Panel38.Enabled)
                     Dim off = z.lblZname_Array(1).BackColor
                     Assert.NotEqual(off, z.lblZname_Array(2).BackColor)
                     Assert.NotEqual(off, z.lblAname_Array(2).BackColor)
                     Assert.Equal(off, z.lblBname_Array(2).BackColor)
                     Assert.Equal(off, z.lbl24name_array(2).BackColor)
                     Assert.NotEqual(off, z.lbl24name_array(3).BackColor)
                     Assert.NotEqual(off, z.lblSOSname_array(4).BackColor)

                     ' Zone 2 clicked: its settings; then area B, mode, function, an option, times and name.
                     Ui.Click(z.lblZname_Array(2))
                     Assert.Equal("2", z.txtSensorNumber.Text)
                     Assert.Equal("7", z.txtTimeON.Text)
                     Raise(z.lblBname_Array(2), "OnDoubleClick", EventArgs.Empty)
                     z.cbxMode.SelectedIndex = 2
                     z.cbxFunction.SelectedIndex = 2
                     z.myClbOption.SelectedIndex = 0
                     z.myClbOption.SetItemChecked(0, True)
                     Type(z.txtTimeON, "25")
                     Type(z.txtTimeOFF, "30")
                     Type(z.txtSensorName, "Porta")
                     Ui.Click(z.btnOk)
                     ' The write loop: each changed target, the board answering each.
                     Dim sent As New Dictionary(Of String, Byte()), v As Byte() = Nothing, t As String
                     Do
                         t = NextW(b, v, 1000)
                         If t Is Nothing Then Exit Do
                         sent(t) = v
                     Loop
                     Assert.Subset(sent.Keys.ToHashSet(), New HashSet(Of String) From {"INTn", "INTf", "INMd", "INFn", "INFg", "ARMk"})
                     Assert.Equal(2, sent("INMd")(1))
                     Assert.Equal(25, sent("INTn")(2))
                     Assert.Equal("Porta", f.ParUP.ZoneName(1))
                     Assert.Contains("COMPLETATA", f.lbl_Warning.Text)

                     Ui.Click(z.btnClose)
                     Assert.True(f.Panel38.Enabled)
                 End Sub,
                 AddressOf ZonesAfterARead)
    End Sub

    <Fact>
    Public Sub ZoneLearnsASensorAndReloads()
        WithZone(Sub(f, b, z)
                     ' Zones 1-8 are wired: refused with the message, nothing sent.
                     Type(z.txtNumberDevice, "3")
                     Assert.Single(Modal(Function(m) DialogResult.OK, Sub() Ui.Click(z.btnLearn)))
                     Assert.Equal("", z.txtNumberDevice.Text)
                     Assert.Null(b.NextReq(500))
                     Type(z.txtNumberDevice, "300")
                     Assert.Single(Modal(Function(m) DialogResult.OK, Sub() Ui.Click(z.btnLearn)))

                     Type(z.txtNumberDevice, "12")
                     Ui.Click(z.btnLearn)
                     Dim v As Byte() = Nothing
                     Assert.Equal("WSin", NextW(b, v))
                     Assert.Equal(New Byte() {1, 11}, v)
                     Assert.True(TestBoard.WaitFor(Function() z.pnlWaitLearn.Visible, 3))
                     ' Stop: the program reads again; the read's parameters end the wait with no message.
                     Ui.Click(z.btnStopLearn)
                     Reread(b)
                     Assert.True(TestBoard.WaitFor(Function() Not z.pnlWaitLearn.Visible, 3))
                     Assert.True(z.btnStopLearn.Enabled)
                     Ui.Click(z.btnReload)
                     Reread(b)
                 End Sub)
    End Sub

    <Fact>
    Public Sub ZoneConfirmKeepsTheChangesInParUpOnly()
        WithZone(Sub(f, b, z)
                     ' Zone 2 (area A) put on 24 hours leaves its areas; zone 3 (24 hours) put in area A is no longer 24 hours.
                     Raise(z.lbl24name_array(2), "OnDoubleClick", EventArgs.Empty)
                     Raise(z.lblAname_Array(3), "OnDoubleClick", EventArgs.Empty)
                     Assert.Equal(z.lblBname_Array(3).BackColor, z.lbl24name_array(3).BackColor)
                     Assert.NotEqual(z.lblBname_Array(3).BackColor, z.lblAname_Array(3).BackColor)
                     ' Zone 1 with an empty time: the other fields are kept all the same.
                     Ui.Click(z.lblZname_Array(1))
                     z.txtTimeOFF.Text = ""
                     Type(z.txtSensorName, "Cucina")
                     Ui.Click(z.btnConferma)
                     Assert.Equal({CByte(f.ParUP.valNot), CByte(f.ParUP.Classic)}, {f.ParUP.maskAreaA(1), f.ParUP.InputFunction(2)})
                     Assert.Equal("Cucina", f.ParUP.ZoneName(0))
                     Assert.NotEqual("Cucina", f.ParDOWN.ZoneName(0))
                     Assert.Null(b.NextReq(500))
                     ' The Contact-ID codes.
                     Ui.Click(z.Button6)
                     Assert.Single(Application.OpenForms.OfType(Of formCODICI)())
                 End Sub, AddressOf ZonesAfterARead)
    End Sub
End Class
