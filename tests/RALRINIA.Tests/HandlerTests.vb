Imports System.Drawing
Imports System.Windows.Forms
Imports RALRINIA

''' <summary>The eight formBase controls that had no handler, and the 2G/4G type change after a read.</summary>
<Collection("UI")>
Public Class HandlerTests

    ''' <summary>Shows formBase, waits for the end of start-up, runs the body, closes.</summary>
    Private Shared Sub WithForm(body As Action(Of formBase))
        ' Ui.Run gives the form an STA thread. The Finally closes the form even when an assert in
        ' the body throws, so no form outlives its test in the UI collection.
        Ui.Run(Sub()
                   Dim f = TestBoard.StartForm()
                   Try
                       body(f)
                   Finally
                       f.Close()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Reads a private instance field of formBase by name. If the field is renamed, GetField
    ''' returns Nothing and the call fails with NullReferenceException.
    ''' </summary>
    Private Shared Function Fld(f As formBase, name As String) As Object
        Return GetType(formBase).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
    End Function

    ''' <summary>Length of ARMk in StrId3: 24 + 192 in the 2G table, 24 + 64 in the 4G one.</summary>
    Private Shared Function ArmkLng(f As formBase) As Integer
        ' Finds the entry whose subject bytes read "ARMk" as ASCII; First throws if the table has
        ' no such entry.
        Dim t() As clsMyTarget.obj = Fld(f, "StrId3")
        Return t.First(Function(o) System.Text.Encoding.ASCII.GetString(o.subject) = "ARMk").lng
    End Function

    <Fact>
    Public Sub BatteryPresetsFillTheFixedParameters()
        WithForm(Sub(f)
                     ' Button16 and Button17 fill the same four boxes. Only the first two values
                     ' differ: 116/112 against 110/104.
                     Ui.Click(f.Button16)
                     Assert.Equal({"116", "112", "10", "120"}, {f.txtBattScar.Text, f.txtBattDead.Text, f.txtDutyRicar.Text, f.txtBattTest.Text})
                     Ui.Click(f.Button17)
                     Assert.Equal({"110", "104", "10", "120"}, {f.txtBattScar.Text, f.txtBattDead.Text, f.txtDutyRicar.Text, f.txtBattTest.Text})
                 End Sub)
    End Sub

    <Fact>
    Public Sub OkViewClosesStartPanelAndEnablesConnection()
        WithForm(Sub(f)
                     ' The connection buttons stay disabled until the start panel is confirmed.
                     Assert.False(f.btnUsb_Gray.Enabled)
                     Ui.Click(f.btnOkView)
                     Assert.False(f.pnlSERVER.Visible)
                     Assert.True(f.btnUsb_Gray.Enabled AndAlso f.btnWeb_Gray.Enabled AndAlso f.btnSync.Enabled AndAlso f.btnRead.Enabled)
                     Assert.True(f.Panel30.Visible)
                     Assert.True(f.TabControl1.Visible)
                 End Sub)
    End Sub

    <Fact>
    Public Sub TypeLabelsSetTypeAndTargetTable()
        WithForm(Sub(f)
                     Ui.Click(f.lbl2G)
                     ' Switching back to 4G must shrink ARMk from 216 to 88, so each type click
                     ' sets the whole table, not just a flag.
                     Assert.True(CBool(Fld(f, "Tipo2G")))
                     Assert.Equal(216, ArmkLng(f))
                     Ui.Click(f.lbl4G)
                     Assert.True(CBool(Fld(f, "Tipo4G")))
                     Assert.Equal(88, ArmkLng(f))
                     Assert.NotEqual(f.lbl2G.BackColor, f.lbl4G.BackColor)
                 End Sub)
    End Sub

    <Fact>
    Public Sub WarningClickRestoresColourAndClears()
        WithForm(Sub(f)
                     ' The red is set before the warning is written, so the click has to restore
                     ' the colour kept in memocolor whatever the current one is.
                     f.lbl_Warning.BackColor = Color.Red
                     f.WrWarn("LETTURA")
                     Ui.Click(f.lbl_Warning)
                     Assert.Equal(CType(Fld(f, "memocolor"), Color), f.lbl_Warning.BackColor)
                     Assert.Equal("", f.lbl_Warning.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub Button18PresetsTheArmkTarget()
        WithForm(Sub(f)
                     Ui.Click(f.Button18)
                     ' The 64 in the length box is the 4G ARMk length of 88 less 24.
                     Assert.Equal({"ARMk", "0", "1", "64"}, {f.txtTarget.Text, f.txtix.Text, f.txtnitem.Text, f.txtlng.Text})
                 End Sub)
    End Sub

    <Fact>
    Public Sub ReadOfTheOtherTypeAsksForChangeThenAllowsRead()
        WithForm(Sub(f)
                     Ui.Click(f.lbl2G)
                     ' Block 0 of a 4G board: the record VERS "5U42\0".
                     Dim rec() As Byte = {&H56, &H45, &H52, &H53, 0, 1, 5, 0, &H35, &H55, &H34, &H32, 0}
                     ' memoPar gets room for 6001 bytes, and numByte marks only the record's 13
                     ' bytes as read. The private CaseVersioneRalrinia then runs on it from offset
                     ' 0.
                     ReDim f.ParDOWN.memoPar(6000)
                     rec.CopyTo(f.ParDOWN.memoPar, 0)
                     f.ParDOWN.numByte = rec.Length
                     GetType(formBase).GetMethod("CaseVersioneRalrinia", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.ParDOWN, 0})
                     ' The form is set to 2G, but "5U42" is the version the 4G board gives in
                     ' BoardJobsTests, so the change button appears. DoEvents runs pending
                     ' messages before the check.
                     Application.DoEvents()
                     Assert.True(f.btnCAMBIA.Visible)
                     Ui.Click(f.btnRead)
                     ' Until the type is changed, the read is refused with this warning.
                     Assert.Equal("PRIMA DI LEGGERE I PARAMETRI CAMBIARE IL TIPO!", f.lbl_Warning.Text)

                     ' btnCAMBIA hides itself, switches to 4G and sets the 4G target table, as
                     ' lbl4G does.
                     Ui.Click(f.btnCAMBIA)
                     Assert.False(f.btnCAMBIA.Visible)
                     Assert.True(CBool(Fld(f, "Tipo4G")))
                     Assert.Equal(88, ArmkLng(f))
                     ' The read now goes past the type check.
                     Ui.Click(f.btnRead)
                     ' Only the absence of the refusal is checked. No board is connected here, so
                     ' the read is not expected to finish.
                     Assert.NotEqual("PRIMA DI LEGGERE I PARAMETRI CAMBIARE IL TIPO!", f.lbl_Warning.Text)
                 End Sub)
    End Sub
End Class
