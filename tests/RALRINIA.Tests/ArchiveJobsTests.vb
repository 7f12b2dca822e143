Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports RALRINIA

''' <summary>
''' The local archive (Database menu, pnlDB), the Sigfox customer archive and the log monitor,
''' from formBase's default instance, as the program runs them. The archive lives where the
''' program looks for it, the Documents folder (under Mono $HOME): the files are made there as
''' start.sh does, and the user's MyGprs.mdb is put back afterwards.
''' </summary>
<Collection("UI")>
Public Class ArchiveJobsTests
    Implements IDisposable

    ''' <summary>
    ''' The program's DBUsed archive folder under Documents; its MyGprs.mdb is the user's file that
    ''' the constructor saves and Dispose puts back.
    ''' </summary>
    Private ReadOnly dbUsed As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "TorvaDor", "RALRINIA-4G", "DBUsed")
    ''' <summary>
    ''' GetTempFileName already creates an empty file here, which Dispose deletes whether or not the
    ''' user's archive was copied over it.
    ''' </summary>
    Private ReadOnly saved As String = Path.GetTempFileName()
    Private ReadOnly hadDb As Boolean
    ''' <summary>
    ''' Eight upper-case hex characters from a fresh Guid. xUnit makes a new instance for each test,
    ''' so each test writes and looks up rows under its own Ident.
    ''' </summary>
    Private ReadOnly ident As String = Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
    ''' <summary>
    ''' Set by Answer's timer when it finds the message box. It still holds the previous message if
    ''' no box has appeared since.
    ''' </summary>
    Private box As String

    ''' <summary>
    ''' Walks up from the test host's folder to the first ancestor that holds stubs/OleDb/mkdb.sh.
    ''' If none does, the walk reaches the root, gets Nothing and throws.
    ''' </summary>
    Public Sub New()
        Dim root As String = AppDomain.CurrentDomain.BaseDirectory
        While Not File.Exists(Path.Combine(root, "stubs/OleDb/mkdb.sh"))
            root = Path.GetDirectoryName(root.TrimEnd("/"c))
        End While
        ' The user's archive is copied aside before mkdb.sh runs on its folder.
        hadDb = File.Exists(Path.Combine(dbUsed, "MyGprs.mdb"))
        If hadDb Then File.Copy(Path.Combine(dbUsed, "MyGprs.mdb"), saved, True)
        ' Runs mkdb.sh on the sibling Database folder and on DBUsed, calling sh directly and
        ' waiting for each run, so the files exist before the test starts.
        For Each d In {Path.Combine(dbUsed, "..", "Database"), dbUsed}
            Process.Start(New ProcessStartInfo("sh", $"""{root}/stubs/OleDb/mkdb.sh"" ""{d}""") With {.UseShellExecute = False}).WaitForExit()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only MyGprs.mdb in DBUsed is put back, or removed when there was none before; what
        ' mkdb.sh made in the Database folder stays.
        If hadDb Then File.Copy(saved, Path.Combine(dbUsed, "MyGprs.mdb"), True) Else File.Delete(Path.Combine(dbUsed, "MyGprs.mdb"))
        File.Delete(saved)
    End Sub

    ''' <summary>
    ''' Setting the default instance to Nothing makes the next access to My.Forms.formBase build a
    ''' new form, so no test inherits another's state.
    ''' </summary>
    Private Shared Sub CloseBase()
        Global.RALRINIA.My.MyProject.Forms.formBase.Close()
        Global.RALRINIA.My.MyProject.Forms.formBase = Nothing
    End Sub

    ''' <summary>Answers the next message box with the button of that text; box keeps its message.</summary>
    Private Sub Answer(button As String)
        ' Must be called before the action that shows the box. The modal box runs its own message
        ' loop, so this UI-thread timer still ticks while PerformClick is blocked inside it.
        Dim t As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               ' Found by the type name of Mono's internal message box form. Its
                               ' text is read from the private msgbox_text field through
                               ' reflection.
                               Dim mb = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "MessageBoxForm")
                               If mb Is Nothing Then Exit Sub
                               ' Disposed before the click, so a later tick cannot answer a second
                               ' box.
                               t.Dispose()
                               box = CStr(mb.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(mb))
                               ' First throws if the box has no button with exactly that text.
                               Ui.Click(mb.Controls.Cast(Of Control)().First(Function(c) c.Text = button))
                           End Sub
        t.Start()
    End Sub

    ''' <summary>The archive window formBase opened; with a row of this Ident current when it has one.</summary>
    Private Function DbWindow() As formHandleDB
        ' Single throws unless exactly one archive window is open, which is why the tests close
        ' each window a save opens.
        Dim w = Application.OpenForms.OfType(Of formHandleDB)().Single()
        Dim g = Ui.Ctl(Of DataGridView)(w, "dgwDB")
        ' Setting CurrentCell picks the row that btnCarica loads. The last matching row is taken.
        Dim row = g.Rows.Cast(Of DataGridViewRow)().LastOrDefault(Function(r) CStr(r.Cells("Ident").Value) = ident)
        If row IsNot Nothing Then g.CurrentCell = row.Cells("Ident")
        Return w
    End Function

    Private Function IdentRows(w As formHandleDB) As Integer
        Return Ui.Ctl(Of DataGridView)(w, "dgwDB").Rows.Cast(Of DataGridViewRow)().Count(Function(r) CStr(r.Cells("Ident").Value) = ident)
    End Function

    ''' <summary>
    ''' Two saves under the same Ident with different phone numbers. After the reads, one row and
    ''' the second number show that the second save updated the row instead of adding one.
    ''' </summary>
    <Fact>
    Public Sub SaveParamInsertsThenUpdatesTheIdentsRow()
        Ui.Run(Sub()
                   Dim f = SecondaryFormsTests.Started()
                   Try
                       f.lblIdent.Text = ident
                       f.txtCodice.Text = "4711"
                       For Each tel In {"0511111111", "0522222222"}
                           ' Written straight into the parameter set; after a load it shows
                           ' through txtPhone1.
                           f.ParUP.TelefoniCentrale(0) = tel
                           Answer("Yes")
                           f.tsmSalvaPara.PerformClick()
                           Assert.Equal("Vuoi salvare i parametri nel database locale?", box)
                           ' Each confirmed save leaves an archive window open. It is closed here
                           ' so DbWindow's Single finds only the next one.
                           DbWindow().Close()
                       Next
                       ' The archive window lists the Ident once, with the last parameters.
                       f.tsmLeggiPara.PerformClick()
                       Dim w = DbWindow()
                       Assert.Equal(1, IdentRows(w))
                       Ui.Click(Ui.Ctl(Of Button)(w, "btnCarica"))
                       Assert.Equal("0522222222", f.txtPhone1.Text)
                   Finally
                       CloseBase()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub ReadParamShowsTheRecordUntilCloseUnlessCopied()
        Ui.Run(Sub()
                   Dim f = SecondaryFormsTests.Started()
                   Try
                       f.lblIdent.Text = ident
                       f.txtCodice.Text = "4711"
                       f.ParUP.TelefoniCentrale(0) = "0511111111"
                       Answer("Yes")
                       f.tsmSalvaPara.PerformClick()
                       DbWindow().Close()
                       ' The board's own set; over the server (WebSelect) the record is shown on pnlDB.
                       f.ParUP.TelefoniCentrale(0) = "0533333333"
                       formBase.WebSelect = True
                       ' With copia False, closing the panel brings back the board's 0533333333.
                       ' With True, the stored 0511111111 stays, as the assertion at the end of
                       ' each pass expects.
                       For Each copia In {False, True}
                           f.tsmLeggiPara.PerformClick()
                           Ui.Click(Ui.Ctl(Of Button)(DbWindow(), "btnCarica"))
                           Assert.True(f.pnlDB.Visible)
                           Assert.Equal(ident, f.lblIdentArchivio.Text)
                           Assert.Equal("0511111111", f.txtPhone1.Text)
                           f.rbCopia.Checked = copia
                           Ui.Click(f.btnCloseDB)
                           Assert.False(f.pnlDB.Visible)
                           Assert.Equal(If(copia, "0511111111", "0533333333"), f.txtPhone1.Text)
                       Next
                   Finally
                       ' Reset here so later tests do not read parameters over the server path.
                       formBase.WebSelect = False
                       CloseBase()
                   End Try
               End Sub)
    End Sub

    ''' <summary>The board's events, as a read leaves them in formBase's store.</summary>
    Private Shared Sub BoardEvents(f As formBase, ParamArray codes As UShort())
        ' Reaches the private myEv field through reflection and replaces its events. Each event
        ' gets the given code with the same dat and arg values.
        Dim ev = CType(GetType(formBase).GetField("myEv", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), clsEventAndSpont)
        ev.memoEv = codes.Select(Function(c) New clsEventAndSpont.recEv With {.dat = 86400, .code = c, .arg = 5}).ToArray()
    End Sub

    Private Shared Function Cell(f As formBase, col As String) As String
        Return CStr(f.dgrEv.Rows(0).Cells(col).Value)
    End Function

    <Fact>
    Public Sub SavedEventsFillTheGridUntilClose()
        Ui.Run(Sub()
                   Dim f = SecondaryFormsTests.Started()
                   Try
                       f.lblIdent.Text = ident
                       f.txtCodice.Text = "4711"
                       ' The two events that get saved to the archive.
                       BoardEvents(f, &H8000US Or 1130US, &H8000US Or 1301US)
                       f.tsmSalvaEv.PerformClick()
                       DbWindow().Close()
                       ' A different pair, so the grid after btnCloseDB shows the board's events
                       ' rather than the stored ones.
                       BoardEvents(f, &H8000US Or 3401US, &H8000US Or 3401US)
                       f.tsmLeggiEv.PerformClick()
                       Ui.Click(Ui.Ctl(Of Button)(DbWindow(), "btnCarica"))
                       Assert.True(f.pnlDB.Visible)
                       ' Two rows: the two events saved above.
                       Assert.Equal(2, f.dgrEv.Rows.Count)
                       ' The stored event, its description from IdTable.mdb
                       Assert.Equal({"130", "Evento", "Allarme furto"}, {Cell(f, "col3"), Cell(f, "col4"), Cell(f, "col5")})
                       Ui.Click(f.btnCloseDB)
                       ' After closing, row 0 holds the board's own event set at BoardEvents(f,
                       ' ...3401US...).
                       Assert.Equal({"401", "Inserimento"}, {Cell(f, "col3"), Cell(f, "col4")})
                   Finally
                       CloseBase()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveWithoutIdentOrCodeIsRefused()
        Ui.Run(Sub()
                   Dim f = SecondaryFormsTests.Started()
                   Try
                       ' An empty Ident with a code: the parameter save is refused with the
                       ' two-line message.
                       f.lblIdent.Text = ""
                       f.txtCodice.Text = "4711"
                       Answer("OK")
                       f.tsmSalvaPara.PerformClick()
                       Assert.Equal("IDENT non definito o CODICE mancante!" & vbCrLf & "Non ci sono parametri da salvare!", box)
                       ' An Ident with an empty code, this time on the event save, gives only the
                       ' first line.
                       f.lblIdent.Text = ident
                       f.txtCodice.Text = ""
                       Answer("OK")
                       f.tsmSalvaEv.PerformClick()
                       Assert.Equal("IDENT non definito o CODICE mancante!", box)
                       ' Neither refusal opened an archive window.
                       Assert.Empty(Application.OpenForms.OfType(Of formHandleDB)())
                   Finally
                       CloseBase()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SigfoxListsCustomersAndRegistersTheDevice()
        ' The program runs SigFoxApi.exe from Application.StartupPath, here the test host's folder:
        ' the stand-in built beside RALRINIA.exe goes there for this test. Its customers:
        Dim tool = Path.Combine(Application.StartupPath, "SigFoxApi.exe")
        ' Copied only when missing, and deleted afterwards only in that case, so a tool already
        ' there is left alone.
        Dim placed = Not File.Exists(tool)
        If placed Then File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SigFoxApi.exe"), tool)
        Dim data = Path.GetTempFileName()
        ' Two customers, 17 Acme and 23 Beta. SelectedIndex 1 below picks Beta, so 23 is the
        ' customer id expected in the device row.
        File.WriteAllText(data, "C" & vbTab & "17" & vbTab & "Acme" & vbLf & "C" & vbTab & "23" & vbTab & "Beta" & vbLf)
        Environment.SetEnvironmentVariable("SIGFOX_DATA", data)
        Try
            Ui.Run(Sub()
                       Dim f = SecondaryFormsTests.Started()
                       Try
                           f.lblIdent.Text = ident
                           f.txtidnb.Text = "00ABCDEF"
                           f.txtIDPACK.Text = "0123456789ABCDEF"
                           Ui.Click(f.btnCLIENTI)
                           Assert.Equal({"Acme", "Beta"}, f.cbxClienti.Items.Cast(Of String)())
                           f.cbxClienti.SelectedIndex = 1
                           Ui.Click(f.btnBattezza)
                           Assert.Equal("OK! IDENT IoT BATTEZZATO!", f.lblAT.Text)
                           Ui.Click(f.btnBattezza)
                           Assert.Equal("ATTENZIONE" & vbCrLf & "IDENT IoT GIA' REGISTRATO E BATTEZZATO!", f.lblAT.Text)
                       Finally
                           CloseBase()
                       End Try
                   End Sub)
            Assert.Contains(String.Join(vbTab, {"D", "00ABCDEF", "23", ident, "0123456789ABCDEF"}), File.ReadAllText(data))
        Finally
            ' Cleared so later runs of the tool fall back to SigFoxApi.txt beside it.
            Environment.SetEnvironmentVariable("SIGFOX_DATA", Nothing)
            File.Delete(data)
            If placed Then File.Delete(tool)
        End Try
    End Sub

    <Fact>
    Public Sub MonitorShowsFramesAndDiagnosticsAndSendsAlsoWhenReopened()
        Ui.Run(Sub()
                   Dim f = SecondaryFormsTests.Started()
                   Try
                       ' Two passes check that a monitor opened again after btnLogOff still shows
                       ' diagnostics and sends.
                       For i = 1 To 2
                           Ui.Click(f.btnLogOn)
                           ' Single also proves the previous monitor is gone.
                           Dim m = Application.OpenForms.OfType(Of formSerialMonitor)().Single()
                           f.UpdateDiag("diagnostica " & i, 0, myGlobal.info.Notifica)
                           ' Hex text "4142". Assert.Matches below takes " +" as one or more
                           ' spaces, so the log must hold "TX USB", spaces, then "41-42-00".
                           Ui.Ctl(Of TextBox)(m, "txtMsgSnd").Text = "4142"
                           Ui.Click(Ui.Ctl(Of Button)(m, "btnSend"))
                           ' The monitor's text reached SendMsg: the frame sent shows as TX.
                           Dim log = Ui.Ctl(Of RichTextBox)(m, "rtbMonitor").Text
                           Assert.Contains("diagnostica " & i, log)
                           Assert.Matches("TX USB +41-42-00", log)
                           Ui.Click(f.btnLogOff)
                           ' btnLogOff disposes the monitor, so the next pass gets a new one.
                           Assert.True(m.IsDisposed)
                       Next
                   Finally
                       CloseBase()
                   End Try
               End Sub)
    End Sub
End Class
