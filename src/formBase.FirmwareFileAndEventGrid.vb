' Handles the firmware upload panel and the event grid of the form. btnSelectFIle_Click gets a
' file name from OpenFile, loads the image into the shared myFw buffer and checks the CRC held in
' its first four bytes. btnSendU_Click picks the command codes for the device version and opens a
' session. btnStartUpLoad_Click then starts block sending. Both start the work by setting
' caseStatusUpLoad and caseStatusIO and raising evIOUpLoad, which the timeout timer also raises.
' Every upload path goes back to caseStatusUpLoad = upNull, which is the state the select and send
' buttons require. AddItemEvent refreshes the idShow table through ReadIdTable before it fills the
' grid from myEv.memoEv.
Imports System.IO
Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Management

Partial Public Class formBase
	Inherits System.Windows.Forms.Form

	Private Sub btnSelectFIle_Click(sender As Object, e As EventArgs) Handles btnSelectFIle.Click
		' The click does anything only while no upload state is active. UpLoadOn is cleared here,
		' and btnStartUpLoad_Click refuses to run until it is set True again.
		If caseStatusUpLoad = myGlobal.stUp.upNull Then
			UpLoadOn = False
			txtFileName.Text = ""
			Try
				Dim FileName As String
				FileName = OpenFile()
				' ReDim gives 128001 elements and the loop fills the first 128000 with &HFF, so
				' every byte past the end of a shorter file reads as &HFF. The buffer is reset
				' even when the dialog is cancelled.
				ReDim myFw(128000)
				For Idx = 0 To 127999
					myFw(Idx) = &HFF
				Next
				If FileName = "" Then
					MsgBox("Non è stato selezionato nessun file!")
					Exit Sub
				End If
				txtFileName.Text = FileName
				Dim mLen As Integer
				Dim fs As New IO.FileStream(FileName, IO.FileMode.Open, IO.FileAccess.Read)
				Using fs
					' Stream.Read may return fewer bytes than asked for, so the offset and the
					' remainder advance by n until the remainder reaches zero or a read returns 0.
					' OpenFile rejects files over 128000 bytes, so the file fits the buffer.
					Dim bytesToRead As Integer = fs.Length
					SizeFileRead = bytesToRead
					Dim bytesRead As Integer = 0
					While bytesToRead > 0
						Dim n As Integer = fs.Read(myFw, bytesRead, bytesToRead)
						If (n = 0) Then
							Exit While
						End If
						bytesRead += n
						bytesToRead -= n
					End While
					mLen = myFw.Length
				End Using
				' The file's first four bytes are its stored CRC. They are blanked to &HFF before
				' CalcCRC runs, so the checksum covers the image with its own field erased. They
				' are stored in reverse order to mCrc: if mCrc is {A,B,C,D}, a valid file starts
				' D,C,B,A.
				Dim CrcFile(3) As Byte
				For Idx = 0 To 3
					CrcFile(Idx) = myFw(Idx)
					myFw(Idx) = &HFF
				Next
				Dim mCrc(3) As Byte
				Dim ncrc As Integer = 114687
				Dim myCr As New clsCripto
				myCr.CalcCRC(myFw, mCrc, ncrc, True)
				If (CrcFile(0) = mCrc(3)) And (CrcFile(1) = mCrc(2)) And _
					(CrcFile(2) = mCrc(1)) And (CrcFile(3) = mCrc(0)) Then
					' On a match the original CRC bytes are put back, so myFw matches the file
					' byte for byte.
					For Idx = 0 To 3
						myFw(Idx) = CrcFile(Idx)
					Next
					chkLife.Checked = False
					lblWarnUpLoad.Text = ""
					Dim mOKFw As String = ""
					' The firmware number is the two characters at index 2 and 3 of the version.
					' For example, "4U08xx" gives "08", which Val turns into 8. A version of three
					' characters or fewer is used whole.
					If ParUP.Versione.ToString <> Nothing Then
						mOKFw = ParUP.Versione.ToString
						If mOKFw.Length > 3 Then
							mOKFw = mOKFw.Substring(2, 2)
						End If
					End If
					' The anti-rollback warning appears from number 8 on "4U" devices and from 11
					' on all others. It appears only when CheckNuovoMicro or CheckNuovoModem
					' returns False.
					If Strings.InStr(1, ParUP.Versione, "4U") Then
						If CheckNuovoMicro(ParUP) = False Then
							If Val(mOKFw) >= 8 Then
								lblWarnUpLoad.Text = "*** ATTENZIONE: QUESTA VERSIONE FIRMWARE E' ANTI ROLLBACK! ***" & vbCrLf
							End If
						End If
					Else
						If CheckNuovoModem(ParUP) = False Then
							If Val(mOKFw) >= 11 Then
								lblWarnUpLoad.Text = "**** ATTENZIONE: QUESTA VERSIONE FIRMWARE E' ANTI ROLLBACK! ****" & vbCrLf
							End If
						End If
					End If
					lblWarnUpLoad.Text &= "FILE VALIDO PRONTO PER LA PROCEDURA DI UPLOAD" & vbCrLf & vbCrLf &
						"CLICK Su <Predisponi Periferica> PER APRIRE LA SESSIONE DI UPLOAD"
				Else
					' On a mismatch the computed CRC is written over the file's CRC field, in the
					' file's reversed order.
					lblWarnUpLoad.Text = "FILE NON VALIDO!"
					chkLife.Checked = False
					myFw(0) = mCrc(3)
					myFw(1) = mCrc(2)
					myFw(2) = mCrc(1)
					myFw(3) = mCrc(0)
				End If
			Catch ex As Exception
				' Any exception, such as the file failing to open, clears the name and returns the
				' state to upNull.
				lblWarnUpLoad.Text = "FILE NON VALIDO"
				txtFileName.Text = ""
				caseStatusUpLoad = myGlobal.stUp.upNull
			End Try
		End If
	End Sub
	''' <summary>
	''' With a debugger attached, the bin\Debug, bin\Release or bin\Factory part is stripped from
	''' the startup path to reach the project's Files folder. Otherwise the folder sits under the
	''' user's Personal (Documents) folder. PathIdTable uses the same scheme.
	''' </summary>
	Private Function PathFwDir() As String
		Dim tmp As String
		If Debugger.IsAttached Then
			tmp = Application.StartupPath
			tmp = tmp.Replace("\bin\Debug", "")
			tmp = tmp.Replace("\bin\Release", "")
			tmp = tmp.Replace("\bin\Factory", "")
			tmp = IO.Path.Combine(tmp, "Files\Firmware")
		Else
			tmp = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
			tmp = IO.Path.Combine(tmp, "TorvaDor\RALRINIA-4G\Firmware")

		End If

		Return tmp
	End Function

	Private Function OpenFile() As String
		Dim FileName As String = ""
		Try
			Dim fd As OpenFileDialog = New OpenFileDialog()
			fd.Title = "Scelta File per Upload Firmware"
			' A forced upload offers the generic FWAEGPU pattern, or the 4G pattern when the
			' version contains "5U" or Tipo4G is set.
			If chkUpLoadForzato.Checked Then
				fd.Filter = "FWAEGPU*.BIN|FWAEGPU*.BIN"
				If Strings.InStr(1, ParUP.Versione, "5U") Or Tipo4G Then
					fd.Filter = "FwAEGPU-4G*.BIN|FwAEGPU-4G*.BIN"
				End If
			Else
				' Without forcing, the filter depends on the modem text and the version.
				' FWAEGPU900 stays in place unless the modem is SIM800F or A7670. For "4U" the
				' cut-off is number 8, for versions with neither "4U" nor "5U" it is 11, and the
				' new-micro check overrides both.
				Dim mOKFW As String = ""
				If ParUP.Versione.ToString <> Nothing Then
					mOKFW = ParUP.Versione.ToString
					If mOKFW.Length > 3 Then
						mOKFW = mOKFW.Substring(2, 2)
					End If
				End If
				fd.Filter = "FWAEGPU900*.BIN|FWAEGPU900*.BIN"
				If txtTipoModem.Text = "SIM800F" Or txtTipoModem.Text = "A7670" Then
					If Strings.InStr(1, ParUP.Versione, "4U") Then
						If Val(mOKFW) < 8 Then
							fd.Filter = "FWAEGPU-iOT*.BIN|FWAEGPU-iOT*.BIN"
						Else
							fd.Filter = "FWAEGPU-ARB-iOT*.BIN|FWAEGPU-ARB-iOT*.BIN"
						End If
						If CheckNuovoMicro(ParUP) Then
							fd.Filter = "FwGp2GL*.BIN|FwGp2GL*.BIN"
						End If
					ElseIf (Strings.InStr(1, ParUP.Versione, "5U")) Then
						fd.Filter = "FwAEGPU-4G*.BIN|FwAEGPU-4G*.BIN"
						If CheckNuovoMicro(ParUP) Then
							' The filter part after the bar holds two wildcard patterns separated
							' by a semicolon, so the dialog lists files matching either.
							fd.Filter = "FwLteGL*.BIN|FwLteGL*.BIN;FwLte4GL*.BIN"
						End If
					Else
						If Val(mOKFW) < 11 Then
							fd.Filter = "FWAEGPU800*.BIN|FWAEGPU800*.BIN"
						Else
							fd.Filter = "FWAEGPU-ARB-800*.BIN|FWAEGPU-ARB-800*.BIN"
						End If
					End If

				End If

			End If
			fd.FilterIndex = 1
			Dim fwPath As String
			fwPath = PathFwDir()
			fd.InitialDirectory = fwPath
			If fd.ShowDialog = Windows.Forms.DialogResult.OK Then
				FileName = fd.FileName
				Dim file = My.Computer.FileSystem.GetFileInfo(FileName)
				' A file outside 70000 to 128000 bytes is rejected: the length box is cleared and
				' no file name is returned.
				If (file.Length > 128000) Or (file.Length < 70000) Then
					MsgBox("Lunghezza sbagliata, File non valido. Num. byte:   " & file.Length)
					FileName = ""
					SetThreadSafeProperty(Of String)(txtFileLength, Function() txtFileLength.Text, "")
				Else
					SetThreadSafeProperty(Of String)(txtFileLength, Function() txtFileLength.Text, file.Length.ToString)
				End If
			End If
			Return FileName
		Catch ex As Exception
			Return ""
			'GESTIONE ERRORE DI APERTURA FILE
		End Try
	End Function
	Private Sub btnSendU_Click(sender As Object, e As EventArgs) Handles btnSendU.Click
		If caseStatusUpLoad <> myGlobal.stUp.upNull Then Exit Sub
		If CheckPreliminary() = False Then
			pnlSelectService.Enabled = True
			Panel40.Enabled = True
			Exit Sub
		End If
		' These are the default command codes. The "4U" block runs after the "5U" block, so it
		' wins if a version contains both. For example, a "5U42" version with the new micro and
		' WebSelect set gets 117/119/120.
		TypeUpload = 85
		TypeWriteUp = 87
		TypeXUp = 88

		If Strings.InStr(1, ParUP.Versione, "5U") Then
			TypeUpload = 118
			TypeWriteUp = 122
			TypeXUp = 121
			If CheckNuovoMicro(ParUP) Then
				TypeUpload = 86
				TypeWriteUp = 90
				TypeXUp = 89
                If Strings.InStr(1, ParUP.Versione, "5U42") <> 0 Then
                    If WebSelect Then
                        TypeUpload = 117
                        TypeWriteUp = 119
                        TypeXUp = 120
                    End If
                End If
            End If
		End If
		If Strings.InStr(1, ParUP.Versione, "4U") Then
			TypeUpload = 117
			TypeWriteUp = 119
			TypeXUp = 120
			If CheckNuovoMicro(ParUP) Then
				TypeUpload = 72
				TypeWriteUp = 74
				TypeXUp = 75
			End If
		End If

		' A normal upload needs CheckStatusUp to pass. A forced upload only needs a chosen file
		' name.
		If chkUpLoadForzato.Checked = False Then
			If CheckStatusUp() = False Then
				pnlSelectService.Enabled = True
				Panel40.Enabled = True
				Exit Sub
			End If
		Else
			If txtFileName.Text = "" Then
				lblWarnUpLoad.Text = "NON E' STATO SELEZIONATO NESSUN FILE DA TRASFERIRE!"
				pnlSelectService.Enabled = True
				Panel40.Enabled = True
				Exit Sub
			End If
		End If

		' The offset, block counters, failure count and debug text are cleared before the event is
		' raised, so the handler starts from zero.
		SetThreadSafeProperty(Of String)(txtOffsetUpLoad, Function() txtOffsetUpLoad.Text, "0")
		ContaBlocchi = 0
		SetThreadSafeProperty(Of String)(txtNumBlocco, Function() txtNumBlocco.Text, "0")
		cntFail = 0
		SetThreadSafeProperty(Of String)(lblDebug, Function() lblDebug.Text, "")
		chkLife.Invoke(New dChkChk(AddressOf fdChkChk), chkLife, False)
		SetThreadSafeProperty(Of String)(lblWarnUpLoad, Function() lblWarnUpLoad.Text, "...ATTESA CONFERMA...")
		Dim lpi As Integer = 0
		' A forced upload jumps straight to upSendU, detaches the timeout handler and always
		' passes lpi 0. A normal upload goes through upSendMute and passes lpi 3 when rbID3X is
		' checked.
		If chkUpLoadForzato.Checked Then
			caseStatusIO = evIO.ComUpLoadFirmware
			caseStatusUpLoad = myGlobal.stUp.upSendU
			TimeOutUpLoad = False
			RemoveHandler TimerTOUpLoad.Elapsed, AddressOf TimerTOUpLoad_Elapsed
			RaiseEvent evIOUpLoad(Nothing, lpi, memoLastIPEnd, memoLastID)
		Else
			caseStatusUpLoad = myGlobal.stUp.upSendMute
			caseStatusIO = evIO.ComUpLoadFirmware
			If rbID3X.Checked Then lpi = 3
			RaiseEvent evIOUpLoad(Nothing, lpi, memoLastIPEnd, memoLastID)
		End If
	End Sub

	''' <summary>
	''' Detaching the timeout handler before resetting the state stops a late timer tick from
	''' raising evIOUpLoad into an idle session.
	''' </summary>
	Private Sub CloseUpLoadFW()
		RemoveHandler TimerTOUpLoad.Elapsed, AddressOf TimerTOUpLoad_Elapsed
		caseStatusUpLoad = myGlobal.stUp.upNull

	End Sub
	''' <summary>
	''' AutoReset is set False in btnStartUpLoad_Click, so each start gives one tick. That tick
	''' flags TimeOutUpLoad and raises evIOUpLoad so its handler sees the timeout.
	''' </summary>
	Private Sub TimerTOUpLoad_Elapsed(ByVal sender As Object, ByVal e As Timers.ElapsedEventArgs)
		TimeOutUpLoad = True
		TimerTOUpLoad.Enabled = False
		Dim lpi As Integer = 0
		If rbID3X.Checked Then lpi = 3
		RaiseEvent evIOUpLoad(Nothing, lpi, memoLastIPEnd, memoLastID)
	End Sub
	Private Sub btnStartUpLoad_Click(sender As Object, e As EventArgs) Handles btnStartUpLoad.Click
		If CheckPreliminary() = False Then Exit Sub
		If Not chkUpLoadForzato.Checked Then
			If CheckStatusUp() = False Then Exit Sub
		End If
		' The click runs only while UpLoadOn is True. This handler never sets it.
		If UpLoadOn = False Then Exit Sub
		ProvaRetryPkt = False
		ProvaRetryPkt2 = False
		' The timeout is 6500 ms, one-shot, with an upRetry count of 4. The block and address
		' counters restart at zero.
		TimerTOUpLoad.Interval = 6500
		TimerTOUpLoad.AutoReset = False
		upRetry = 4
		ixAddRom = 0
		nxtAddRom = 0
		ContaBlocchi = 0
		txtNumBlocco.Text = "0"
		Try
			' The block length comes from the text box. Text that is not a whole number falls back
			' to 1000, and the box is rewritten to match.
			lngBlockRom = CInt(GetThreadSafeProperty(Of String)(txtBlockFileUp, Function() txtBlockFileUp.Text))
		Catch ex As Exception
			lngBlockRom = 1000
			SetThreadSafeProperty(Of String)(txtBlockFileUp, Function() txtBlockFileUp.Text, "1000")
		End Try
		caseStatusUpLoad = myGlobal.stUp.upSendBlk
		SetThreadSafeProperty(Of String)(lblWarnUpLoad, Function() lblWarnUpLoad.Text, "UPLOAD FIRMWARE IN CORSO." & vbCrLf &
		"ATTENDERE IL COMPLETAMENTO DELLA PROCEDURA. IL TEMPO NECESSARIO DIPENDEDA" &
		"LLA CONNESSIONE UTILIZZATA: pochi secondi via USB/LAN, 3 minuti ca. via rete " &
		"2/4G")
		Dim lpi As Integer = 0
		If rbID3X.Checked Then lpi = 3
		RaiseEvent evIOUpLoad(Nothing, lpi, memoLastIPEnd, memoLastID)
        WrWarn("...Attendere...")
        ' The progress bar's maximum is the file length in bytes taken from txtFileLength. If that
        ' box is empty, Val gives 0.
        ProgressBar1.Maximum = Val(txtFileLength.Text)
		ProgressBar1.Value = 0
		ProgressBar1.Visible = True
	End Sub

	''' <summary>
	''' The panel is fully reset: the timer is detached, both state machines go back to idle, the
	''' controls are re-enabled and the force and select checkboxes are cleared.
	''' </summary>
	Private Sub btnCloseUpLoad_Click(sender As Object, e As EventArgs) Handles btnCloseUpLoad.Click
		RemoveHandler TimerTOUpLoad.Elapsed, AddressOf TimerTOUpLoad_Elapsed
		caseStatusUpLoad = myGlobal.stUp.upNull
		pnlUpLoad.Visible = False
		Panel40.Enabled = True
		pnlSelectService.Enabled = True
		caseStatusIO = clsEnum.stateIDLE
		lblWarnUpLoad.Text = ""
		UpLoadOn = False
		OnOffProgressBar(False, 1)
		lblSito.Visible = False
		btnCloseCom.Enabled = True
		btnReset.Enabled = True
		chkSelectON.Checked = False
        chkFwIOT.Checked = False
        GroupBox4.Enabled = False
		chkUpLoadForzato.Checked = False
	End Sub

    Delegate Sub AddEvItem(mess As Boolean, dispOnly As Boolean, locproto As Integer)
    ''' <summary>
    ''' Calls from a worker thread are re-invoked on the grid's thread with the same three
    ''' arguments. locproto is unused.
    ''' </summary>
    Private Sub AddItemEvent(Message As Boolean, displayOnly As Boolean, locproto As Integer)
        If dgrEv.InvokeRequired Then
            Dim d As New AddEvItem(AddressOf AddItemEvent)
            dgrEv.Invoke(d, New Object() {Message, displayOnly, locproto})
        Else
            Dim Idx As Integer = 0
            If Not Message Then
                Try
                    ' In event mode memoEv is cut to 1000 entries, index 0 to 999.
                    Idx = myEv.memoEv.Length - 1
                    If Idx > 999 Then
                        ReDim Preserve myEv.memoEv(999)
                    End If
                Catch ex As Exception
                    Idx = Idx
                End Try
            End If
            With myEv
                Dim ds As String
                Dim cds As String
                Dim fase As String
                Dim action As String
                ReadIdTable()
                Try
                    Dim ird As Integer
                    Dim ev1(0) As clsEventAndSpont.recEv
                    Dim txt As DateTime
                    Dim cde As UShort
                    Dim arg As UShort
                    ds = ""
                    cds = ""
                    fase = ""
                    action = ""
                    If Message = False Then
                        For ird = 0 To Idx
                            If Message Then
                                ev1(0) = .memoMsg(ird)
                            Else
                                ev1(0) = .memoEv(ird)
                            End If
                            dgrEv.Rows.Add(1)
                            dgrEv.Rows(dgrEv.Rows.Count - 1).Cells("col1").Value = dgrEv.Rows.Count
                            ' dat counts seconds from the DateSerial(2000, 1, 1) base, so a dat of
                            ' 90 shows as 00:01:30 on that day.
                            txt = DateSerial(2000, 1, 1).AddSeconds(ev1(0).dat)
                            dgrEv.Rows(dgrEv.Rows.Count - 1).Cells("col2").Value = txt.ToString
                            ds = "?"
                            ' The top two bits of code give column col6: &HC000 gives "-", &H4000
                            ' "No", &H8000 "Si", and neither bit gives "?". The low 12 bits are
                            ' the event code. For example, &H8123 shows "Si" with event 291.
                            cde = ev1(0).code And &HC000
                            If cde = &HC000 Then ds = "-"
                            If cde = &H4000 Then ds = "No"
                            If cde = &H8000 Then ds = "Si"
                            If Message Then ds = "SI"
                            dgrEv.Rows(dgrEv.Rows.Count - 1).Cells("col6").Value = ds
                            cde = ev1(0).code And &HFFF
                            arg = ev1(0).arg
                            ds = ""
                            cds = ""
                            fase = ""
                            action = ""
                            ' MessageIDP fills the description, phase, code text and action
                            ' strings by reference. They are reset on every row so no text carries
                            ' over from the previous event.
                            myEv.MessageIDP(cde, arg, fase, cds, action, ds)
                            dgrEv.Rows(dgrEv.Rows.Count - 1).Cells("col3").Value = ds
                            dgrEv.Rows(dgrEv.Rows.Count - 1).Cells("col4").Value = fase
                            dgrEv.Rows(dgrEv.Rows.Count - 1).Cells("col5").Value = cds
                            dgrEv.Rows(dgrEv.Rows.Count - 1).Cells("col7").Value = arg.ToString & action
                            ds = ev1(0).source
                            cde = ev1(0).code And &HFFF

                            ' For event codes 990–993, 1990–1993 and 3990–3993 the source column
                            ' shows "-" instead of the record's source.
                            Select Case cde
                                Case 990 To 993, 1990 To 1993, 3990 To 3993
                                    ds = "-"
                            End Select
                            dgrEv.Rows(dgrEv.Rows.Count - 1).Cells("col8").Value = ds
                            dgrEv.Rows(dgrEv.Rows.Count - 1).DefaultCellStyle.BackColor = Color.White
                        Next
                    End If

                    If Message Then
                        dgrEv.FirstDisplayedScrollingRowIndex = dgrEv.RowCount - 1

                    End If


                    Exit Sub

                Catch ex As Exception
                    ' Exceptions are swallowed, so rows added before the failure stay in the grid.
                    Idx = Idx
                End Try


            End With
        End If
    End Sub
	Private Function PathIdTable() As String

		Dim tmp As String
		If Debugger.IsAttached Then
			tmp = Application.StartupPath
			tmp = tmp.Replace("\bin\Debug", "")
			tmp = tmp.Replace("\bin\Release", "")
			tmp = tmp.Replace("\bin\Factory", "")
			tmp = IO.Path.Combine(tmp, "Files\Database")
		Else
			tmp = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
			tmp = IO.Path.Combine(tmp, "TorvaDor\RALRINIA-4G\Database")
		End If
		tmp = IO.Path.Combine(tmp, "IdTable.mdb")

		Return tmp
	End Function

	''' <summary>
	''' Every one of the 1000 idShow slots is cleared first. A missing database or a failed query
	''' therefore leaves the table blank rather than stale, and all errors are swallowed.
	''' </summary>
	Private Sub ReadIdTable()
		Try
			Dim Idx As Integer
			For Idx = 0 To 999
				myEv.idShow(Idx).cod = "0"
				myEv.idShow(Idx).des = ""
			Next
			Dim ConnStr As String
			ConnStr = "Provider=Microsoft.Jet.OLEDB.4.0;" &
			"Data Source=" &
			PathIdTable() &
			";Persist Security Info=False; Mode=Read|Write"

			Dim cnAccess As New OleDb.OleDbConnection(ConnStr)
			cnAccess.Open()

			Try
				Dim sql As String = "select Code,Descrizione " & _
				"FROM CodiceIDP " & _
				" ORDER BY CInt(Code) ASC"
				Dim cmdAccess As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql, cnAccess)
				Dim re As OleDb.OleDbDataReader
				re = cmdAccess.ExecuteReader()
				Dim Cd As Integer

				While re.Read()
					' Only codes 100 to 999 are stored, each at the index equal to its code. Rows
					' are read in ascending numeric order, so a duplicate code keeps the last
					' row's text. An empty description leaves "".
					If re.Item("Code") > 99 AndAlso re.Item("Code") < 1000 Then
						Cd = re.Item("Code")
						myEv.idShow(Cd).cod = re.Item("Code")
						If re.Item("Descrizione") <> "" Then myEv.idShow(Cd).des = re.Item("Descrizione")
					End If
				End While
				re.Close()
				cmdAccess.Dispose()
				cnAccess.Close()
			Catch ex As Exception
				cnAccess.Close()
			End Try
		Catch ex As Exception
		End Try
	End Sub
End Class
