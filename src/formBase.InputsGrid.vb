' Manages the 16-row local inputs grid dgw1 and moves each input's settings between the grid
' cells, the per-input array myStrct and the parameter block ParUP. SetDefaultIngressi fills
' myStrct and the grid with defaults. ConfermaValoriIngressi copies grid to myStrct to ParUP, and
' SetValoriIngressi copies back from ParUP to myStrct to grid. Cell positions 0 to 11 are shared
' by every method here, so moving a column means changing all of them. The cell-enter and
' cell-leave handlers keep selRow and selCol current for the combo box handler, which writes the
' remote number straight into myStrct.
Imports System.IO.Ports
Imports System.Resources

Imports System.Net.Sockets
Partial Public Class formBase
    Inherits System.Windows.Forms.Form

#Region "Dichiarazione Variabili Globali"
    'PARAMETRI
    'BUFFERS


#End Region 'Dichiarazione Variabili Globali

#Region "Form e Controlli"

    ''' <summary>
    ''' Discards every edit and rebuilds all 16 rows from defaults.
    ''' </summary>
    Private Sub btnDefaultIngressi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefaultIngressi.Click
        SetDefaultIngressi()
    End Sub
    ''' <summary>
    ''' Runs on each selection of the grid's editing combo box. Only column 1 is written back at
    ''' once, into the row saved by the cell handlers. For example, picking "5" in row 2 sets
    ''' myStrct(2).NumCentro to 5. Other columns reach myStrct only through CopiaSelezioniIngressi.
    ''' </summary>
    Private Sub DGW1_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs)

        Try
            Dim i As String = CType(sender, ComboBox).SelectedItem.ToString
            Dim index As Integer = CType(sender, ComboBox).SelectedIndex

            If selCol = 1 Then
                myStrct(selRow).NumCentro = CType(i, Int32)
            End If
        Catch ex As Exception
            ' A missing selection or non-numeric text ends up here and is only reported, leaving
            ' myStrct unchanged.
            WrWarn(ex.ToString)
        End Try
    End Sub
    Private Sub DGW1_TxtBoxChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim Seleez As String = CType(sender, TextBox).SelectedText
    End Sub

    'SELEZIONA COMBOBOX
    Private Sub DGW1_EditingControlShowing_1(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles dgw1.EditingControlShowing
        ' The grid can hand back an editing control it has already shown, so removing the handler
        ' before adding it keeps this path from subscribing the same handler twice.
        If TypeOf e.Control Is ComboBox Then
            Dim t As ComboBox = e.Control
            RemoveHandler t.SelectedIndexChanged, AddressOf DGW1_SelectionChanged 'codice per evitare i loop
            AddHandler t.SelectedIndexChanged, AddressOf DGW1_SelectionChanged
        End If
        If TypeOf e.Control Is TextBox Then
            Dim tx As TextBox = e.Control
            RemoveHandler tx.MouseEnter, AddressOf DGW1_TxtBoxChanged 'codice per evitare i loop
            AddHandler tx.MouseEnter, AddressOf DGW1_TxtBoxChanged
        End If
    End Sub
    Private Sub dgw1_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgw1.CellEnter
        ' Saves the row and column of the cell being entered so DGW1_SelectionChanged knows which
        ' input and column an edit belongs to.
        selRow = dgw1.CurrentRow.Index
        selCol = dgw1.CurrentCell.ColumnIndex
    End Sub
    Private Sub dgw1_CellLeave(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgw1.CellLeave
        ' Saves the position again on leave so selRow and selCol still match the cell being edited
        ' when a late combo event fires.
        selRow = dgw1.CurrentRow.Index
        selCol = dgw1.CurrentCell.ColumnIndex
    End Sub

#End Region 'Form e Controlli

#Region "Ingressi Locali"
    Private Sub SetDefaultIngressi()
        Dim i As Integer = 0
        ' Clearing first makes the new rows land at indices 0 to 15, which the later Rows(i) calls
        ' and the other methods rely on.
        dgw1.Rows.Clear()
        Dim myrow() As String = {"", "", "", "", "", "", "", "", "", "", "", ""}

        ' Column visibility has three outcomes. If Tipo2G is set and CheckNuovoMicro is false, all
        ' four columns show. In both other cases only the relay column shows.
        If Tipo2G Then
            dgw1.Columns("ritout").Visible = True
            dgw1.Columns("ritardoin").Visible = True
            dgw1.Columns("relay").Visible = True
            dgw1.Columns("sirena").Visible = True
            If Me.CheckNuovoMicro(ParUP) Then
                dgw1.Columns("ritout").Visible = False
                dgw1.Columns("ritardoin").Visible = False
                dgw1.Columns("relay").Visible = True
                dgw1.Columns("sirena").Visible = False
            End If
        Else
            dgw1.Columns("ritout").Visible = False
            dgw1.Columns("ritardoin").Visible = False
            dgw1.Columns("relay").Visible = True
            dgw1.Columns("sirena").Visible = False
        End If
        dgw1.Columns("Column2").Visible = True
        ' Writes defaults for all 16 inputs: remote number equals input number, mode md1, function
        ' fn1, spontaneous on, filter times 0, relay off and contact id 130. The rIn, rOut and
        ' siren flags follow the same three cases as the column visibility above.
        For i = 0 To 15
            myStrct(i).NumInp = i + 1
            myStrct(i).NumCentro = i + 1
            myStrct(i).inOper = inmod.md1
            myStrct(i).inImp = infn.fn1
            myStrct(i).spont = True
            myStrct(i).tOn = 0
            myStrct(i).tOff = 0
            myStrct(i).rele = False
            If Tipo2G Then
                myStrct(i).rIn = True
                myStrct(i).rOut = True
                myStrct(i).siren = True
                If Me.CheckNuovoMicro(ParUP) Then
                    myStrct(i).rIn = False
                    myStrct(i).rOut = False
                    myStrct(i).siren = False
                End If
            Else
                myStrct(i).rIn = False
                myStrct(i).rOut = False
                myStrct(i).siren = False
            End If
            myStrct(i).cidiot = 130
        Next

        With myStrct
            For i = 0 To 15
                ' The order of the 12 cells sets the column positions read back by
                ' CopiaSelezioniIngressi: 0 input number, 1 remote number, 2 mode, 3 function, 4
                ' spontaneous, 5 and 6 filter times, 7 to 10 the four flags, 11 contact id.
                myrow = {(i + 1).ToString, myStrct(i).NumCentro.ToString,
                         myStrct(i).inOper,
                         myStrct(i).inImp,
                         myStrct(i).spont,
                         CStr(myStrct(i).tOn),
                         CStr(myStrct(i).tOff),
                         CStr(myStrct(i).rIn),
                         CStr(myStrct(i).rOut),
                         CStr(myStrct(i).rele),
                         CStr(myStrct(i).siren),
                         CStr(myStrct(i).cidiot)}
                dgw1.Rows.Add(myrow)
                dgw1.DefaultCellStyle.SelectionForeColor = Color.Black
                dgw1.Rows(i).DefaultCellStyle.BackColor = Color.AliceBlue
            Next

            ' Selects the last row, index 15, once all rows exist.
            dgw1.Rows(dgw1.RowCount - 1).Selected = True
        End With

    End Sub
    ''' <summary>
    ''' Order matters: the grid must be copied into myStrct first, because both later steps read
    ''' only myStrct. Any exception gives False, and steps already finished are not undone, so ParUP
    ''' may be partly updated.
    ''' </summary>
    Private Function ConfermaValoriIngressi() As Boolean
        Try
            CopiaSelezioniIngressi()
            SetInputOption()
            SetMapIngressi()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads cells 2 to 11 of each row back by position. Column 1 is not read here because the
    ''' combo handler already stores it. Cell values are converted to the field types implicitly, so
    ''' a value that cannot be converted throws up to ConfermaValoriIngressi.
    ''' </summary>
    Private Sub CopiaSelezioniIngressi()
        Dim i As Integer = 0
        With myStrct
            For i = 0 To 15
                myStrct(i).NumInp = i + 1
                myStrct(i).inOper = dgw1.Rows(i).Cells(2).Value
                myStrct(i).inImp = dgw1.Rows(i).Cells(3).Value
                myStrct(i).spont = dgw1.Rows(i).Cells(4).Value
                myStrct(i).tOn = dgw1.Rows(i).Cells(5).Value
                myStrct(i).tOff = dgw1.Rows(i).Cells(6).Value
                myStrct(i).rIn = dgw1.Rows(i).Cells(7).Value
                myStrct(i).rOut = dgw1.Rows(i).Cells(8).Value
                myStrct(i).rele = dgw1.Rows(i).Cells(9).Value
                myStrct(i).siren = dgw1.Rows(i).Cells(10).Value
                myStrct(i).cidiot = dgw1.Rows(i).Cells(11).Value
            Next
        End With
    End Sub
    Private Sub SetInputOption()
        With ParUP
            For i As Integer = 0 To 15
                ' A value outside md0 to md4, or outside fn0 to fn4 below, matches no case and
                ' leaves the existing ParUP entry unchanged.
                Select Case myStrct(i).inOper
                    Case inmod.md0 : .InputMode(i) = 0
                    Case inmod.md1 : .InputMode(i) = 1
                    Case inmod.md2 : .InputMode(i) = 2
                    Case inmod.md3 : .InputMode(i) = 3
                    Case inmod.md4 : .InputMode(i) = 4
                End Select

                Select Case myStrct(i).inImp
                    Case infn.fn0 : .InputFunction(i) = InputFunctNONE
                    Case infn.fn1 : .InputFunction(i) = InputFunct24
                    Case infn.fn2 : .InputFunction(i) = InputFunctKEYA
                    Case infn.fn3 : .InputFunction(i) = InputFunctKEYB
                    Case infn.fn4 : .InputFunction(i) = InputFuncPANI
                End Select

                .timFiltraOn(i) = myStrct(i).tOn
                .timFiltraOff(i) = myStrct(i).tOff
            Next

            ' Runs after the function loop so the alert button reflects the functions just chosen.
            SetResetAlert()

            ' Clears all 64 flag entries first, so inputs 16 to 63 end with no flags. The next
            ' loop only sets bits for inputs 0 to 15, with OR. For example, rIn and spont set give
            ' mkTrackInput Or mkTxComparsa Or mkTxRipristino.
            For i As Integer = 0 To 63
                .InputFlags(i) = 0
            Next
            For i As Integer = 0 To 15
                If myStrct(i).rIn Then .InputFlags(i) = .InputFlags(i) Or .mkTrackInput
                If myStrct(i).rOut Then .InputFlags(i) = .InputFlags(i) Or .mkTrackOutput
                If myStrct(i).rele Then .InputFlags(i) = .InputFlags(i) Or .mkSetRelay
                If myStrct(i).siren Then .InputFlags(i) = .InputFlags(i) Or .mkGoSirenInt
                If myStrct(i).spont Then .InputFlags(i) = .InputFlags(i) Or .mkTxComparsa Or .mkTxRipristino
            Next
            ' Entries 16 to 63 get the default 130, and entries 0 to 15 are then overwritten from
            ' the grid.
            For i As Integer = 0 To 63
                .ContactId(i) = 130
            Next
            For i As Integer = 0 To 15
                .ContactId(i) = myStrct(i).cidiot
            Next
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the remote-number map. All 96 entries are zeroed, and entries 0 to 15 then take
    ''' each input's NumCentro.
    ''' </summary>
    Private Sub SetMapIngressi()
        Dim i As Integer = 0
        Dim cenPer As Integer = 0

        With ParUP
            For i = 0 To 95
                .mapInputForId3(i) = 0
            Next
            For i = 0 To 15
                .mapInputForId3(i) = myStrct(i).NumCentro
            Next

            'centrale
            If GetThreadSafeProperty(cmbCentrale, Function() cmbCentrale.SelectedIndex) = 1 Then
                ' The nLabelZone, 65 and 66 entries are skipped while chkCentrale is checked.
                If Not chkCentrale.Checked Then
                    cenPer = GetThreadSafeProperty(cmbImpPerseo, Function() cmbImpPerseo.SelectedIndex)
                    If cenPer > 0 Then
                        .mapInputForId3(nLabelZone) = cenPer
                        .mapInputForId3(65) = cenPer
                        .mapInputForId3(66) = cenPer
                    End If
                End If

                cenPer = GetThreadSafeProperty(cmbPanicPerseo, Function() cmbPanicPerseo.SelectedIndex)
                If cenPer > 0 Then
                    .mapInputForId3(69) = cenPer
                End If
                cenPer = GetThreadSafeProperty(cmbTampintPerseo, Function() cmbTampintPerseo.SelectedIndex)
                If cenPer > 0 Then
                    .mapInputForId3(67) = cenPer
                End If
                cenPer = GetThreadSafeProperty(cmbTampextPerseo, Function() cmbTampextPerseo.SelectedIndex)
                If cenPer > 0 Then
                    .mapInputForId3(68) = cenPer
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' TypeAlert becomes 1 as soon as any of the 16 inputs has one of the two function texts. The
    ''' loop then stops, and btnAlert is shown only in that case.
    ''' </summary>
    Private Sub SetResetAlert()
        TypeAlert = 0
        For i As Integer = 0 To 15
            If myStrct(i).inImp = "Inseritore Statico" Or myStrct(i).inImp = "Inseritore Toggle" Then
                TypeAlert = 1
                Exit For
            End If
        Next
        If TypeAlert Then
            myClsSafeSet.SetProperty(btnAlert, "Visible", True)
        Else
            myClsSafeSet.SetProperty(btnAlert, "Visible", False)
        End If
    End Sub

    Private Sub dgw1_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgw1.CellEndEdit

        ' The converted value is not used, but a non-numeric entry in column 1 makes this
        ' conversion throw.
        If e.ColumnIndex = 1 Then
            Dim i As Integer = CType(dgw1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, Int32)
        End If

        ' Only filter times (columns 5 and 6) and contact id (column 11) are checked. Every other
        ' column ends here.
        If Not (e.ColumnIndex = 5 Or e.ColumnIndex = 6 Or e.ColumnIndex = 11) Then Exit Sub

        ' Filter times fall back to 0 when non-numeric or above 3000. For example, 3500 becomes 0
        ' and 3000 stays.
        If e.ColumnIndex = 5 Or e.ColumnIndex = 6 Then 'tempi di filtro ingressi
            If Not IsNumeric(dgw1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                dgw1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0
            End If
            If dgw1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value > 3000 Then
                dgw1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0
            End If
        End If
        ' A contact id must lie between 100 and 999, or it becomes 130. For example, 50 and 1200
        ' both become 130, while 250 stays.
        If e.ColumnIndex = 11 Then
            If Not IsNumeric(dgw1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                dgw1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 130
            End If
            If dgw1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value > 999 Then
                dgw1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 130
            End If
            If dgw1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value < 100 Then
                dgw1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 130
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handling this event keeps the grid from showing its own error dialog. The problem is only
    ''' logged with "-".
    ''' </summary>
    Private Sub dgw1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgw1.DataError
        WrWarn("-")
    End Sub

    Private Sub cmbCentrale_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCentrale.SelectedIndexChanged
        ' lockCheckBox stops this handler from running while the code itself changes the
        ' selection.
        If lockCheckBox Then Return
        Dim mysel As Integer = cmbCentrale.SelectedIndex
        ' Index 0 and index 1 call different handlers and pass the index along. Any other index
        ' does nothing.
        Select Case mysel
            Case 0 : rbTCP_CheckedChanged(mysel)
            Case 1 : rbUDP_CheckedChanged(mysel)
        End Select
    End Sub

    ''' <summary>
    ''' Sets remote number i+1 for inputs 0 to 15 in both myStrct and the ParUP map.
    ''' SetValoriIngressi then reloads the grid from ParUP, so all three stay in step.
    ''' </summary>
    Private Sub UnoUno()
        Dim i As Integer = 0

        For i = 0 To 15
            myStrct(i).NumCentro = i + 1
        Next
        With ParUP
            For i = 0 To 15
                .mapInputForId3(i) = i + 1
            Next
        End With
        SetValoriIngressi()

        Me.WrWarn("CORRISPONDENZA UNO-UNO TRA INGRESSI LOCALI E REMOTI" + vbCrLf + "Se connessi eseguire la <Scrivi> per aggiornare i parametri della periferica")
    End Sub
    Private Sub btnUnoUno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnoUno.Click
        UnoUno()
    End Sub
    ''' <summary>
    ''' Updates the grid's 16 rows and ParUP entries 0 to 31 directly. myStrct is not touched until
    ''' ConfermaValoriIngressi copies the grid.
    ''' </summary>
    Private Sub btn24HNC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn24HNC.Click
        Dim i As Integer = 0
        For i = 0 To 15
            dgw1.Rows(i).Cells(2).Value = inmod.md1 'NC
            dgw1.Rows(i).Cells(3).Value = infn.fn1
            dgw1.Rows(i).Cells(4).Value = True
            dgw1.Rows(i).Cells(5).Value = 0
            dgw1.Rows(i).Cells(6).Value = 0
        Next
        With ParUP
            For i = 0 To 31
                .InputMode(i) = 1
                .InputFunction(i) = 1
                .timFiltraOff(i) = 0
                .timFiltraOn(i) = 0
                ' Clears the supervision, tracking, DinDOn and both siren bits, and sets both
                ' transmit bits. Any other bit, such as mkSetRelay, keeps its current value.
                .InputFlags(i) = (.InputFlags(i) And Not (.mkSupevision Or .mkTrackInput Or .mkTrackOutput Or .mkDinDOn Or .mkGoSirenInt Or .mkGoSirenExt)) Or .mkTxRipristino Or .mkTxComparsa
            Next
        End With
        Me.WrWarn("INGRESSI 24H NORMALMENTE CHIUSI" & vbCrLf & "Se connessi eseguire la <Scrivi> per aggiornare i parametri della periferica")
    End Sub
    Private Sub btn24HNA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn24HNA.Click
        Dim i As Integer = 0
        For i = 0 To 15
            dgw1.Rows(i).Cells(2).Value = inmod.md2 'NA
            dgw1.Rows(i).Cells(3).Value = infn.fn1
            dgw1.Rows(i).Cells(4).Value = True
            dgw1.Rows(i).Cells(5).Value = 0
            dgw1.Rows(i).Cells(6).Value = 0
        Next
        With ParUP
            For i = 0 To 31
                .InputMode(i) = 2
                .InputFunction(i) = 1
                .timFiltraOff(i) = 0
                .timFiltraOn(i) = 0
                ' Same flag update as the normally closed button. Only the mode value (2) differs.
                .InputFlags(i) = (.InputFlags(i) And Not (.mkSupevision Or .mkTrackInput Or .mkTrackOutput Or .mkDinDOn Or .mkGoSirenInt Or .mkGoSirenExt)) Or .mkTxRipristino Or .mkTxComparsa
            Next
        End With
        Me.WrWarn("INGRESSI 24H NORMALMENTE APERTI" & vbCrLf & "Se connessi eseguire la <Scrivi> per aggiornare i parametri della periferica")
    End Sub

    ''' <summary>
    ''' Does nothing while startup is set. Otherwise it fills myStrct from ParUP and shows it in the
    ''' grid.
    ''' </summary>
    Private Sub SetValoriIngressi()
        If startup Then Return

        Dim msoft As Integer
        Dim i As Integer

        With ParUP
            For i = 0 To 15
                myStrct(i).NumCentro = .mapInputForId3(i)

                'utenza
                msoft = .InputMode(i)
                ' Unknown mode numbers, and below unknown function codes, fall back to md1 and
                ' fn1, so the grid always gets a listed value.
                Select Case msoft
                    Case 0 : myStrct(i).inOper = inmod.md0
                    Case 1 : myStrct(i).inOper = inmod.md1
                    Case 2 : myStrct(i).inOper = inmod.md2
                    Case 3 : myStrct(i).inOper = inmod.md3
                    Case 4 : myStrct(i).inOper = inmod.md4
                    Case Else : myStrct(i).inOper = inmod.md1
                End Select

                Select Case .InputFunction(i)
                    Case InputFunctNONE : myStrct(i).inImp = infn.fn0
                    Case InputFunct24 : myStrct(i).inImp = infn.fn1
                    Case InputFunctKEYA : myStrct(i).inImp = infn.fn2
                    Case InputFunctKEYB : myStrct(i).inImp = infn.fn3
                    Case InputFuncPANI : myStrct(i).inImp = infn.fn4
                    Case Else : myStrct(i).inImp = infn.fn1
                End Select

                myStrct(i).tOn = .timFiltraOn(i)
                myStrct(i).tOff = .timFiltraOff(i)

                myStrct(i).rIn = False
                If (.InputFlags(i) And .mkTrackInput) > 0 Then myStrct(i).rIn = True

                myStrct(i).rOut = False
                If (.InputFlags(i) And .mkTrackOutput) > 0 Then myStrct(i).rOut = True

                myStrct(i).spont = False
                ' Either transmit bit alone turns spontaneous on. For example, flags holding only
                ' mkTxComparsa give spont True.
                If ((.InputFlags(i) And .mkTxComparsa) Or (.InputFlags(i) And .mkTxRipristino)) > 0 Then myStrct(i).spont = True

                myStrct(i).siren = False
                If (.InputFlags(i) And .mkGoSirenInt) > 0 Then myStrct(i).siren = True

                myStrct(i).rele = False
                If (.InputFlags(i) And .mkSetRelay) > 0 Then myStrct(i).rele = True

                myStrct(i).spont = False
                If ((.InputFlags(i) And .mkTxRipristino) Or (.InputFlags(i) And .mkTxComparsa)) > 0 Then
                    myStrct(i).spont = True
                End If
                myStrct(i).cidiot = .ContactId(i)
            Next

            ' Writes go through the Wr helpers, so this refresh also works when ParUP is loaded
            ' from a thread other than the one owning dgw1.
            For i = 0 To 15
                WrStrOnDgv(dgw1, i, 1, CStr(myStrct(i).NumCentro)) 'NumCetro
                WrStrOnDgv(dgw1, i, 2, myStrct(i).inOper)  'funzionamento
                WrStrOnDgv(dgw1, i, 3, myStrct(i).inImp)   ' impulsivo
                WrBoolOnDgv(dgw1, i, 4, myStrct(i).spont)  'spont&rip
                WrIntOnDgv(dgw1, i, 5, myStrct(i).tOn)
                WrIntOnDgv(dgw1, i, 6, myStrct(i).tOff)
                WrBoolOnDgv(dgw1, i, 7, myStrct(i).rIn)
                WrBoolOnDgv(dgw1, i, 8, myStrct(i).rOut)
                WrBoolOnDgv(dgw1, i, 9, myStrct(i).rele)
                WrBoolOnDgv(dgw1, i, 10, myStrct(i).siren)
                WrIntOnDgv(dgw1, i, 11, myStrct(i).cidiot)    'cid
            Next

            ' Run again so btnAlert matches the functions just loaded from ParUP.
            SetResetAlert()


        End With
    End Sub

    Private Sub WrStrOnDgv(ByVal myobj As DataGridView, ByVal irow As Integer, ByVal icol As Integer, ByVal myvalue As String)
        ' Off the grid's thread, the call runs itself again on that thread through Invoke. Invoke
        ' waits for it to finish, so the cell is set before this call returns.
        If myobj.InvokeRequired Then
            Dim x As New dWrStrOnDgv(AddressOf WrStrOnDgv)
            myobj.Invoke(x, New Object() {myobj, irow, icol, myvalue})
        Else
            myobj.Rows(irow).Cells(icol).Value = myvalue
        End If
    End Sub

    Private Sub WrIntOnDgv(ByVal myobj As DataGridView, ByVal irow As Integer, ByVal icol As Integer, ByVal myvalue As Integer)
        ' Same thread handling as WrStrOnDgv, but for integer cells such as filter times and
        ' contact id.
        If myobj.InvokeRequired Then
            Dim x As New dWrIntOnDgv(AddressOf WrIntOnDgv)
            myobj.Invoke(x, New Object() {myobj, irow, icol, myvalue})
        Else
            myobj.Rows(irow).Cells(icol).Value = myvalue
        End If
    End Sub

#End Region 'Ingressi Locali

End Class
