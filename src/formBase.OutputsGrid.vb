' Keeps a 16-row outputs grid (mode, use, pulse time) in step with the myStrOut array and the
' ParUP parameter block. SetDefaultUscite fills the combo lists and resets everything to defaults.
' ConfermaValoriUscite moves grid edits into myStrOut and then into ParUP as numeric codes, and
' SetValoriUscite goes the other way, writing back through Invoke-aware cell writers. Both ParUP
' transfers return at once while startup is True. The rest of the class steps through a
' client-list and registration flow tracked by sequenza (0, 1, 2), handles service-panel shortcuts
' and a digit-only key filter, and shows or hides controls by Tipo2G, CheckNuovoMicro, myDEBUG and
' DEREG.
Partial Public Class formBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes a Boolean into one grid cell. When called from a thread that does not own the grid,
    ''' it re-enters itself through the dWrBoolOnDgv delegate on the owning thread, so the cell
    ''' assignment only runs on the grid's thread; Invoke waits for it to finish.
    ''' </summary>
    Private Sub WrBoolOnDgv(ByVal myobj As DataGridView, ByVal irow As Integer, ByVal icol As Integer, ByVal myvalue As Boolean)
        If myobj.InvokeRequired Then
            Dim d As New dWrBoolOnDgv(AddressOf WrBoolOnDgv)
            ' The object array must list the arguments in the same order as this method's
            ' parameters.
            myobj.Invoke(d, {myobj, irow, icol, myvalue})
        Else
            myobj.Rows(irow).Cells(icol).Value = myvalue
        End If
    End Sub

    ''' <summary>
    ''' Prepares the use list and resets all 16 outputs to mode md2, use us0 and pulse 0, then
    ''' rebuilds the grid rows from myStrOut. The first call fills columns 1 and 2. Later calls only
    ''' adjust the extra use items, because ixncol remembers how many items column 2 holds.
    ''' </summary>
    Private Sub SetDefaultUscite()
        Dim dgc As DataGridViewComboBoxColumn

        ' While ixncol is zero, the combo columns have not been filled yet.
        If ixncol = 0 Then
            dgc = dgwOut.Columns(1)
            With dgc.Items
                .Add(outmod.md0)
                .Add(outmod.md1)
                .Add(outmod.md2)
                .Add(outmod.md3)
                .Add(outmod.md4)
            End With
            dgc = dgwOut.Columns(2)
            With dgc.Items
                .Add(outuse.us0)
                .Add(outuse.us1)
                .Add(outuse.us2)
                If Tipo2G Then
                    .Add(outuse.us3)
                    .Add(outuse.us4)
                    .Add(outuse.us5)
                End If
                ' With Tipo2G False the count is 3, and with Tipo2G True it is 6. The later
                ' branches test exactly these two values.
                ixncol = .Count
            End With
        Else
            dgc = dgwOut.Columns(2)
            ' Later calls only add or remove us3 to us5, based on the recorded count and the
            ' current hardware type.
            If ixncol = 3 And Tipo2G Then
                With dgc.Items
                    .Add(outuse.us3)
                    .Add(outuse.us4)
                    .Add(outuse.us5)
                    ixncol = .Count
                End With
            ElseIf ixncol = 6 And Tipo4G Then
                With dgc.Items
                    .Remove(outuse.us3)
                    .Remove(outuse.us4)
                    .Remove(outuse.us5)
                    ixncol = .Count
                End With
            End If
        End If

        Try
            Dim ilx As Integer = 0

            ' Clearing first means the grid ends with exactly 16 rows however many it had. The
            ' loops expect myStrOut to have at least 16 elements.
            dgwOut.Rows.Clear()
            For ilx = 0 To 15
                myStrOut(ilx).NumOut = ilx + 1
                myStrOut(ilx).Mode = outmod.md2
                myStrOut(ilx).Use = outuse.us0
                myStrOut(ilx).tImp = 0
            Next

            Dim gp() As String = {"", "", "", ""}
            For ilx = 0 To 15
                ' The Mode and Use values go into combo cells, so they must be among that column's
                ' items. md2 and us0 are added in the first-call branch, so the defaults are
                ' always listed.
                gp = {(ilx + 1).ToString, myStrOut(ilx).Mode, myStrOut(ilx).Use, myStrOut(ilx).tImp}
                dgwOut.Rows.Add(gp)
                ' The same selection colour is reassigned on every pass; doing it once would give
                ' the same result.
                dgwOut.DefaultCellStyle.SelectionForeColor = Color.Black
                dgwOut.Rows(ilx).DefaultCellStyle.BackColor = Color.MintCream
            Next

        Catch ex As Exception
            ' If any step fails, for example a column that is not a combo column, only a warning
            ' is shown and the grid may be left partly filled.
            WrWarn("Problemi nella creazione della Lista Uscite!")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the 16 grid rows to the same defaults as SetDefaultUscite, and resets 32 entries of
    ''' each ParUP output array. Code 2 is what SetOutputOption produces for md2, and 0 is what it
    ''' produces for us0. myStrOut is not touched, so it keeps its old values until the grid is
    ''' copied again.
    ''' </summary>
    Private Sub btnAllOutOpen_Click(sender As Object, e As EventArgs) Handles btnAllOutOpen.Click
        Dim ilx As Integer = 0
        For ilx = 0 To 15
            dgwOut.Rows(ilx).Cells(1).Value = outmod.md2
            dgwOut.Rows(ilx).Cells(2).Value = outuse.us0
            dgwOut.Rows(ilx).Cells(3).Value = 0
        Next

        For ilx = 0 To 31
            ParUP.TipoUscite(ilx) = 2
            ParUP.outputFunction(ilx) = 0
            ParUP.timOutImpulse(ilx) = 0
        Next
        WrWarn("SET USCITE TUTTE BISTABILI OK!" & vbCrLf & "Se connessi eseguire la <Scrivi> per aggiornare i parametri della periferica")
    End Sub

    ''' <summary>
    ''' Copies the grid into myStrOut and then converts myStrOut into ParUP, in that order, because
    ''' SetOutputOption reads only myStrOut. Any exception returns False and can leave ParUP partly
    ''' updated. While startup is True it still returns True, even though ParUP is unchanged.
    ''' </summary>
    Private Function ConfermaValoriUscite() As Boolean

        Try
            CopiaSelezioniUscite()
            SetOutputOption()
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Reads the 16 grid rows into myStrOut. Pulse times above 25000 are clamped, and the clamped
    ''' value is written back into the cell so the grid shows what was stored. A cell value that
    ''' CInt or CUShort cannot convert throws, and ConfermaValoriUscite turns that into False.
    ''' </summary>
    Private Sub CopiaSelezioniUscite()
        Dim i As Integer = 0
        Dim n As Integer
        n = 0
        For i = 0 To 15
            myStrOut(i).Mode = dgwOut.Rows(i).Cells(1).Value
            myStrOut(i).Use = dgwOut.Rows(i).Cells(2).Value
            n = CInt(dgwOut.Rows(i).Cells(3).Value)
            ' For example, 30000 entered in a cell becomes 25000 both in the grid and in myStrOut,
            ' and the warning is shown once for each clamped row.
            If n > 25000 Then
                n = 25000
                dgwOut.Rows(i).Cells(3).Value = n
                WrWarn("Rilevati tempi di impulso troppo lunghi, ridotti a 25.000 ms")
            End If
            myStrOut(i).tImp = CUShort(n)
        Next

    End Sub
    ''' <summary>
    ''' Converts each of the 16 outputs in myStrOut into ParUP codes: mode md0 to md3 give 0 to 3,
    ''' and any other mode value gives 4. Use us0 to us4 give 0 to 4, and any other use value,
    ''' including an empty one, gives 5.
    ''' </summary>
    Private Sub SetOutputOption()
        If startup = True Then Exit Sub
        Dim i As Integer
        Dim myLastIdOut As Integer = 0
        i = 0
        With ParUP
            While i <= 15
                Select Case myStrOut(i).Mode
                    Case outmod.md0
                        .TipoUscite(i) = 0
                    Case outmod.md1
                        .TipoUscite(i) = 1
                    Case outmod.md2
                        .TipoUscite(i) = 2
                    Case outmod.md3
                        .TipoUscite(i) = 3
                    Case Else
                        .TipoUscite(i) = 4
                End Select
                Select Case myStrOut(i).Use
                    Case outuse.us0
                        .outputFunction(i) = 0
                    Case outuse.us1
                        .outputFunction(i) = 1
                    Case outuse.us2
                        .outputFunction(i) = 2
                    Case outuse.us3
                        .outputFunction(i) = 3
                    Case outuse.us4
                        .outputFunction(i) = 4
                    Case Else
                        .outputFunction(i) = 5
                End Select
                ' Despite its name, myLastIdOut holds the pulse time in milliseconds here.
                myLastIdOut = myStrOut(i).tImp
                If myLastIdOut > 25000 Then myLastIdOut = 25000
                myStrOut(i).tImp = CUShort(myLastIdOut)
                ' The time is stored in hundreds of milliseconds, and the remainder is dropped:
                ' 1550 gives 15 and 25000 gives 250. The 25000 cap keeps the result within a Byte.
                .timOutImpulse(i) = CByte(myLastIdOut \ 100)
                i += 1
            End While
        End With
    End Sub

    ''' <summary>
    ''' Reverses SetOutputOption: it turns ParUP codes into myStrOut entries and then into grid
    ''' cells. Mode codes above 3 become md4. Use codes 3 to 5 first fall back to us1 and become us3
    ''' to us5 only when rbID3X is checked.
    ''' </summary>
    Private Sub SetValoriUscite()
        If startup = True Then Exit Sub
        Dim i As Integer
        With ParUP
            i = 0
            While i <= 15
                Select Case .TipoUscite(i)
                    Case 0
                        myStrOut(i).Mode = outmod.md0
                    Case 1
                        myStrOut(i).Mode = outmod.md1
                    Case 2
                        myStrOut(i).Mode = outmod.md2
                    Case 3
                        myStrOut(i).Mode = outmod.md3
                    Case Else
                        myStrOut(i).Mode = outmod.md4
                End Select
                Select Case .outputFunction(i)
                    Case 0
                        myStrOut(i).Use = outuse.us0
                    Case 1
                        myStrOut(i).Use = outuse.us1
                    Case 2
                        myStrOut(i).Use = outuse.us2
                    Case Else
                        myStrOut(i).Use = outuse.us1
                End Select
                If InvokeGet(rbID3X, Function(tb) tb.Checked) Then
                    Select Case .outputFunction(i)
                        Case 3
                            myStrOut(i).Use = outuse.us3
                        Case 4
                            myStrOut(i).Use = outuse.us4
                        Case 5
                            myStrOut(i).Use = outuse.us5
                    End Select
                End If
                ' Scales hundreds back to milliseconds: 15 gives 1500. A round trip through ParUP
                ' therefore loses anything below 100 ms.
                myStrOut(i).tImp = .timOutImpulse(i) * 100
                i += 1
            End While
        End With
        Dim ilx As Integer = 0
        ' Cells are written through the Invoke-aware helpers, so this loop also works when
        ' SetValoriUscite runs off the UI thread.
        For ilx = 0 To 15
            WrStrDgvOut(dgwOut, ilx, 1, myStrOut(ilx).Mode)
            WrStrDgvOut(dgwOut, ilx, 2, myStrOut(ilx).Use)
            WrIntDgvO(dgwOut, ilx, 3, myStrOut(ilx).tImp)
        Next
    End Sub

    ''' <summary>
    ''' After SistemaTabIni, adds us3 to us5 to the use column when chkMultizona is set and the
    ''' column holds only the 3 base items, and removes them when chkMultizona is clear and the
    ''' count is anything other than 3.
    ''' </summary>
    Private Sub DisplayCentrale(ByVal chkMultizona As Boolean)

        SistemaTabIni(chkMultizona)

        Dim n As Integer = DirectCast(dgwOut.Columns(2), DataGridViewComboBoxColumn).Items.Count
        Try

            If n = 3 Then
                If chkMultizona Then

                    With DirectCast(dgwOut.Columns(2), DataGridViewComboBoxColumn)
                        .Items.Add(outuse.us3)
                        .Items.Add(outuse.us4)
                        .Items.Add(outuse.us5)
                    End With

                End If
            Else
                If chkMultizona = False Then

                    With DirectCast(dgwOut.Columns(2), DataGridViewComboBoxColumn)
                        .Items.Remove(outuse.us3)
                        .Items.Remove(outuse.us4)
                        .Items.Remove(outuse.us5)
                    End With

                End If
            End If

        Catch ex As Exception
            WrWarn("Problemi nella lista di impiego uscite")
        End Try
    End Sub

    ''' <summary>
    ''' Same thread handling as WrBoolOnDgv, for a String value.
    ''' </summary>
    Private Sub WrStrDgvOut(ByVal myobj As DataGridView, ByVal irow As Integer, ByVal icol As Integer, ByVal myvalue As String)
        If myobj.InvokeRequired Then
            Dim d As New dWrsDgvO(AddressOf WrStrDgvOut)
            myobj.Invoke(d, {myobj, irow, icol, myvalue})
        Else
            myobj.Rows(irow).Cells(icol).Value = myvalue
        End If
    End Sub

    ''' <summary>
    ''' Same thread handling as WrBoolOnDgv, for an Integer value.
    ''' </summary>
    Private Sub WrIntDgvO(ByVal myobj As DataGridView, ByVal irow As Integer, ByVal icol As Integer, ByVal myvalue As Integer)
        If myobj.InvokeRequired Then
            Dim d As New dWriDgvO(AddressOf WrIntDgvO)
            myobj.Invoke(d, {myobj, irow, icol, myvalue})
        Else
            myobj.Rows(irow).Cells(icol).Value = myvalue
        End If
    End Sub

    ''' <summary>
    ''' Stores the selected index into three consecutive mapInputForId3 slots starting at
    ''' nLabelZone. The handlers that follow use offsets +3, +4 and +5. Changes made while startup
    ''' or lockCheckBox is set are ignored.
    ''' </summary>
    Private Sub cmbImpPerseo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbImpPerseo.SelectedIndexChanged
        If startup Or lockCheckBox Then Exit Sub
        lockCheckBox = True
        ParUP.mapInputForId3(nLabelZone) = cmbImpPerseo.SelectedIndex
        ParUP.mapInputForId3(nLabelZone + 1) = cmbImpPerseo.SelectedIndex
        ParUP.mapInputForId3(nLabelZone + 2) = cmbImpPerseo.SelectedIndex
        lockCheckBox = False
    End Sub

    Private Sub cmbPanicPerseo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPanicPerseo.SelectedIndexChanged
        If startup Or lockCheckBox Then Exit Sub
        lockCheckBox = True
        ParUP.mapInputForId3(nLabelZone + 5) = cmbPanicPerseo.SelectedIndex
        lockCheckBox = False
    End Sub

    Private Sub cmbTampintPerseo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTampintPerseo.SelectedIndexChanged
        If startup Or lockCheckBox Then Exit Sub
        lockCheckBox = True
        ParUP.mapInputForId3(nLabelZone + 3) = cmbTampintPerseo.SelectedIndex
        lockCheckBox = False
    End Sub

    Private Sub cmbTampextPerseo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTampextPerseo.SelectedIndexChanged
        If startup Or lockCheckBox Then Exit Sub
        lockCheckBox = True
        ParUP.mapInputForId3(nLabelZone + 4) = cmbTampextPerseo.SelectedIndex
        lockCheckBox = False
    End Sub

#Region "GESTIONE MODULO REGISTRAZIONE CLIENTI SIGFOX"

    ''' <summary>
    ''' First step of registration: it asks for the client list and sets sequenza to 1 on success
    ''' and to 0 on failure. The ID and PAC check exits before gpbxArchivio is disabled, so nothing
    ''' needs re-enabling on that path.
    ''' </summary>
    Private Sub btnCLIENTI_Click(sender As Object, e As EventArgs) Handles btnCLIENTI.Click
        Dim risp As Boolean

        Try

            cbxClienti.Items.Clear()

            If lblIdent.Text = "" Or txtidnb.Text = "" Or txtIDPACK.Text = "" Then
                lblAT.Text = "FUNZIONE NON AMMESSA" & vbCrLf & "CONTROLLARE ID e PAC!!"
                Exit Sub
            End If

            lblAT.Text = "Richiesta Lista Clienti ..wait.."

            gpbxArchivio.Enabled = False

            ' The second argument, 15000, is passed to SigFoxApi_Command together with the command
            ' text.
            myrq.SigFoxApi_Command("-of:myIoT.txt -cl", 15000)

            risp = myrq.SigFoxApi_ListaClienti


            If risp = True Then
                lblAT.Text = "LISTA DISPONIBILE - SCEGLIERE CLIENTE"
                sequenza = 1
            Else
                lblAT.Text = "ERRORE ! LISTA NON DISPONIBILE"
                sequenza = 0
                cbxClienti.Items.Clear()
            End If


        Catch ex As Exception
            lblAT.Text = "ERRORE NELLA PROCEDURA DI RICHIESTA LISTA"
            sequenza = 0
            cbxClienti.Items.Clear()
        End Try

        ' Reached after both the success path and the exception path, so the group box is
        ' re-enabled in either case.
        gpbxArchivio.Enabled = True

    End Sub

    ''' <summary>
    ''' Registers the device for IdCliente, but only when sequenza is 2. Only a client selection
    ''' with a non-empty id sets that value. Each IotErr result is shown as a message. An exception
    ''' resets sequenza to 0 and clears the list, so the client list has to be requested again, and
    ''' lblAT stays empty.
    ''' </summary>
    Private Sub btnBattezza_Click(sender As Object, e As EventArgs) Handles btnBattezza.Click
        Dim erres As Integer

        Try
            lblAT.Text = ""

            If lblIdent.Text = "" Or txtidnb.Text = "" Or txtIDPACK.Text = "" Then
                lblAT.Text = "FUNZIONE NON AMMESSA" & vbCrLf & "CONTROLLARE ID e PAC!"
                sequenza = 0
                Exit Sub
            End If

            gpbxArchivio.Enabled = False

            If sequenza = 2 Then
                erres = myrq.SigFoxApi_RegistraDispositivo(lblIdent.Text, txtidnb.Text, txtIDPACK.Text, IdCliente)
                Select Case erres
                    Case IotErr.OK
                        lblAT.Text = "OK! IDENT IoT BATTEZZATO!"
                    Case IotErr.ARG_ERR
                        lblAT.Text = "ARGOMENTI NON VALIDI" & vbCrLf & "NON BATTEZZATO!!"
                    Case IotErr.FILE_ERR
                        lblAT.Text = "FILE NON VALIDO" & vbCrLf & "NON BATTEZZATO!!"
                    Case IotErr.EXCP_ERR
                        lblAT.Text = "ECCEZIONE!" & vbCrLf & "NON BATTEZZATO!!"
                    Case IotErr.HTTP_ERR
                        lblAT.Text = "HTTP ERROR" & vbCrLf & "NON BATTEZZATO!!"
                    Case IotErr.GIA_REG
                        lblAT.Text = "ATTENZIONE" & vbCrLf & "IDENT IoT GIA' REGISTRATO E BATTEZZATO!"
                    Case IotErr.UNKNOW
                        lblAT.Text = "SCONOSCIUTO!" & vbCrLf & "NON BATTEZZATO!!"
                    Case IotErr.REG_OTHER
                        lblAT.Text = "ATTENZIONE:" & vbCrLf & "IDENT IoT GIA' REGISTRATO PER UN ALTRO CLIENTE!"
                    Case IotErr.TIMEOUT
                        lblAT.Text = "TIME OUT.  RIPROVARE..."
                    Case Else
                        lblAT.Text = "ESITO SCONOSCIUTO- Segnale a R&D"
                End Select
            Else
                lblAT.Text = "SELEZIONARE IL CLIENTE"
            End If

        Catch ex As Exception
            sequenza = 0
            cbxClienti.Items.Clear()
        End Try

        gpbxArchivio.Enabled = True

    End Sub

    ''' <summary>
    ''' Takes the selected position in cbxClienti as the index for SigFoxApi_ClientiId. An empty id,
    ''' or an exception from the lookup, sets sequenza back to 0, which blocks registration.
    ''' </summary>
    Private Sub cbxClienti_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxClienti.SelectedIndexChanged
        Dim i As Integer

        Try
            gpbxArchivio.Enabled = False

            i = cbxClienti.SelectedIndex
            IdCliente = myrq.SigFoxApi_ClientiId(i)
            If IdCliente = "" Then
                lblAT.Text = "ERRORE" & vbCrLf & "MANCA IDENTIFICATIVO CLIENTE!!"
                sequenza = 0
            Else
                sequenza = 2
            End If

        Catch ex As Exception
            lblAT.Text = " PROBLEMI DI REGISTRAZIONE!"
            sequenza = 0
        End Try

        gpbxArchivio.Enabled = True

    End Sub


#End Region

#Region "FUNZIONI MODULO SERVICE"

    ''' <summary>
    ''' Despite its name, this handler runs on a mouse double-click and shows the special group box.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.MouseDoubleClick
        gpbxSpecial.Visible = True
    End Sub

    ''' <summary>
    ''' Reuses the evCODICI form while it is alive. If it has been disposed, a new one is placed 2
    ''' pixels to the right of this form and aligned to its top. The very first instance is shown at
    ''' its default position.
    ''' </summary>
    Private Sub Button6_Click_1(sender As Object, e As EventArgs) Handles Button6.Click
        If IsNothing(evCODICI) = False Then
            If Not evCODICI.IsDisposed Then
                evCODICI.Show()
                evCODICI.BringToFront()
            Else
                evCODICI = New formCODICI
                evCODICI.WindowState = FormWindowState.Normal
                evCODICI.Left = Me.Left + Me.Width + 2
                evCODICI.Top = Me.Top
                evCODICI.Show()
            End If
        Else
            evCODICI = New formCODICI
            evCODICI.Show()
        End If
    End Sub

    ''' <summary>
    ''' A double-click on this box shows the APN info menu item.
    ''' </summary>
    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.DoubleClick
        InfoAPNToolStripMenuItem.Visible = True
    End Sub

    ''' <summary>
    ''' A double-click clears the AT response box.
    ''' </summary>
    Private Sub txtRispAT_TextChanged(sender As Object, e As EventArgs) Handles txtRispAT.DoubleClick
        txtRispAT.Text = ""
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        MsgBox("FUNZIONE DI SERVICE CON SMS" & vbCrLf & vbCrLf &
         "La funzione consente di formare e trasmettere alla periferica SMS per programmare alcuni parametri e per impartire ordini di servizio." & vbCrLf &
         "La funzione varia a seconda del tipo di centrale operativa con cui normalmente la periferica comunica. Alcune funzioni, per essere completate, richiedono di essere in possesso di una PASSWORD INSTALLATORE rilasciata nominativamente da GarleVo Group Srl." & vbCrLf &
         "La funzione può servire esclusivamente a formare i testi degli SMS di servizio che, copiati, potranno essere trasmessi con qualsiasi Smart Phone; oppure, se questo tool è collegato direttamente ad un modem GSM Telit, è anche possibile trasmettere direttamente gli SMS di servizio alla periferica." & vbCrLf & vbCrLf &
         "Per ulteriori dettagli funzionali contattare il service di GarleVo Group.", vbInformation, "INFO")
    End Sub

    Private Sub btnInfoCID_Click(sender As Object, e As EventArgs) Handles btnInfoCID.Click
        menuItem2Cut_Click()
    End Sub

    ''' <summary>
    ''' When the text equals the fixed keyword, it shows chkDeregistrato, clears the box and sets
    ''' DEREG. Mask2o4G reads DEREG to keep that check box visible.
    ''' </summary>
    Private Sub TextBox5_DoubleClick(sender As Object, e As EventArgs) Handles TextBox5.DoubleClick
        If TextBox5.Text = "DENI" Then
            chkDeregistrato.Visible = True
            TextBox5.Text = ""
            DEREG = True
        End If
    End Sub

    'Funzione tasiera codice
    Private Sub txtcodice_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodice.KeyPress
        ' Lets through backspace (8) and the ASCII digits 0 to 9 (48 to 57) and discards every
        ' other key. Text pasted into the box does not raise KeyPress, so it is not filtered here.
        icch = Asc(e.KeyChar)
        If icch <> 8 Then
            If icch < 48 Or icch > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both buttons show the same emergency firmware upload instructions.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button13.Click, Button10.Click
        MsgBox("PROCEDURA DI EMERGENZA PER UPLOAD FIRMWARE" & vbCrLf & vbCrLf &
         "Funzione per personale esperto, da applicare esclusivamente quando la periferica è in avaria. Un'esecuzione impropria di questa funzione può compromettere il buon funzionamento della periferica." & vbCrLf & vbCrLf &
         "1-" & vbCrLf & "Disalimentare la periferica" & vbCrLf &
         "2-" & vbCrLf & "Premere contemporaneamente i pulsanti SERV e RESET e mantenerli premuti" & vbCrLf &
         "3-" & vbCrLf & "Alimentare la periferica mantenendo premuti i 2 pulsanti per circa 12 secondi (osservare l'inizio del lampeggio del led RxTx)" & vbCrLf &
         "4-" & vbCrLf & "Rilasciare i pulsanti ed accertarsi della presenza della connessione USB (icona usb azzurra)" & vbCrLf &
         "5-" & vbCrLf & "Se la periferica è del tipo RALRINIA-IOT, selezionare il check ""Consenti scelta Tipo Periferica"" e spuntare il check ""Periferica RALRINIA-IOT""" & vbCrLf &
         "6-" & vbCrLf & "Attivare la procedura di upload prestando molta attenzione nella scelta del file di firmware da scaricare, tenendo conto del tipo di periferica collegata: RALRINIA-SIM900, RALRINIA-SLIM SIM800 o RALRINIA-IOT SIM800 e tenendo conto di eventuali versioni firmware ANTI ROLLBACK.", vbInformation, "INFO")
    End Sub

    ''' <summary>
    ''' The warning appears only when the box becomes checked; unchecking it shows nothing.
    ''' </summary>
    Private Sub chkUpLoadForzato_CheckedChanged(sender As Object, e As EventArgs) Handles chkUpLoadForzato.CheckedChanged
        If chkUpLoadForzato.Checked Then
            MsgBox("UPLOAD DI EMERGENZA" & vbCrLf & vbCrLf &
                   "Si è impostata la modalità di upload di emergenza via usb. Per eseguire questo tipo di upload, accertarsi che la porta USB sia presente e prestare molta attenzione nella scelta del file da scaricare tenendo conto della versione hardware della periferica collegata.", vbOKOnly, "ATTENZIONE")
        End If
    End Sub


#End Region

    ''' <summary>
    ''' Shows or hides grid columns and panels by hardware type. The first branch runs only for
    ''' Tipo2G without CheckNuovoMicro and masks dgw1 columns 7 to 10. Every other case unmasks
    ''' columns 7, 8 and 10 and leaves column 9 as it was. Column 11 is masked afterwards in either
    ''' case when the version text contains "4U" or CheckNuovoMicro is True.
    ''' </summary>
    Private Sub Mask2o4G()
        If Tipo2G And Not CheckNuovoMicro(ParUP) Then
            MaskColDgw(dgw1, 7, True)
            MaskColDgw(dgw1, 8, True)
            MaskColDgw(dgw1, 9, True)
            MaskColDgw(dgw1, 10, True)
            If CheckNuovoMicro(ParUP) Then
                MaskColDgw(dgw1, 7, False)
                MaskColDgw(dgw1, 8, False)
                MaskColDgw(dgw1, 10, False)
            End If
            chkTamperSirInt.Visible = True
            Label244.Visible = True
            chkTamperRelay.Visible = True
            Label246.Visible = True
            chkTamperSirExt.Visible = True
            Label245.Visible = True
            chkSendJammer.Visible = True
            ' The DEREG test comes after the myDEBUG test, so once DEREG is set chkDeregistrato
            ' stays visible even outside debug mode.
            If Not myDEBUG Then
                chkDeregistrato.Visible = False
            End If
            If DEREG Then
                chkDeregistrato.Visible = True
            End If
            chkTxOnOff2.Visible = True
            Panel7.Visible = True
            pnlSirene.Visible = True
            pnlComandoAree.Visible = True
            btnCellScan.Visible = True
            Button2.Visible = True
            Panel21.Visible = True
            Panel29.Visible = True
            chkModem.Enabled = True
            chkGprsAlwaysOn.Visible = True
            chkLanAlwaysOn.Visible = True
            Panel18.Visible = True
        Else
            MaskColDgw(dgw1, 7, False)
            MaskColDgw(dgw1, 8, False)
            MaskColDgw(dgw1, 10, False)
            chkTamperSirInt.Visible = False
            Label244.Visible = False
            chkTamperRelay.Visible = True
            Label246.Visible = True
            chkTamperSirExt.Visible = False
            Label245.Visible = False
            ' In this branch chkSendJammer and chkDeregistrato are shown only in debug mode, apart
            ' from the DEREG override just below.
            If Not myDEBUG Then
                chkSendJammer.Visible = False
                chkDeregistrato.Visible = False
            Else
                chkSendJammer.Visible = True
                chkDeregistrato.Visible = True
            End If
            If DEREG Then
                chkDeregistrato.Visible = True
            End If
            chkTxOnOff2.Visible = True
            Panel7.Visible = False
            pnlSirene.Visible = False
            pnlComandoAree.Visible = False
            ' In this branch Tipo2G is True only when CheckNuovoMicro is also True, and Button2 is
            ' shown only in that case.
            If Not Tipo2G Then
                Button2.Visible = False
            Else
                Button2.Visible = True
            End If
            Panel21.Visible = False
            Panel29.Visible = False
            chkModem.Enabled = False
            Panel18.Visible = False
        End If
        If InStr(1, ParUP.Versione, "4U") Or CheckNuovoMicro(ParUP) Then
            MaskColDgw(dgw1, 11, True)
        End If
    End Sub

End Class
