' Builds a grid of per-zone panels and shows one zone's settings in the detail controls.
' CreateView copies template controls (gbMaster, lblBase*, cmbBase) into arrays indexed from 1 and
' wires their events. Clicking a zone label runs set_gbBackGround, then SetInfoZone, which writes
' the zone number into txtSensorNumber. SetInfoZone then calls DisplayValue to fill the details
' and recolour every panel from locPAR, and finally highlights the chosen panel through gbEvidence
' and oldgb_select. The lock and lockCheckBox flags stay raised while the code sets controls
' itself, so comboClick ignores those changes instead of writing them back into locPAR.
Partial Public Class formZone
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the zone typed in txtSensorNumber (1-based) using 0-based parameter arrays, and
    ''' recolours every panel. ByRef matters here, because this method can write into myPar through
    ''' ContactId and FlagsNotify.
    ''' </summary>
    Private Sub DisplayValue(ByRef myPar As MyParam)
        Dim k As Integer = 0
        With myPar
            Dim nZone As Integer = 1
            Dim idxPar As Integer
            Try
                ' Non-numeric text gives 0. If CInt throws despite IsNumeric, the exception is
                ' swallowed and nZone keeps its starting value 1, which ends up as index 0.
                If IsNumeric(txtSensorNumber.Text) Then
                    nZone = CInt(txtSensorNumber.Text)
                Else
                    nZone = 0
                End If
            Catch ex As Exception
            End Try
            ' Zone 0 stands for the first zone. The text box is rewritten to "1" and the index
            ' stays 0. Any other value is shifted down by one, so "3" reads parameter index 2.
            If nZone = 0 Then
                myClsSafeSet.SetProperty(Of String)(txtSensorNumber, "Text", (nZone + 1).ToString())
            Else
                nZone = nZone - 1
            End If
            myClsSafeSet.SetProperty(Of String)(txtTimeON, "Text", .timFiltraOn(nZone).ToString())
            myClsSafeSet.SetProperty(Of String)(txtTimeOFF, "Text", .timFiltraOff(nZone).ToString())
            ' An exception from either combo helper is swallowed, so the rest of the display still
            ' runs.
            Try
                SetIndexcbxMode(.InputMode(nZone))
            Catch ex As Exception
            End Try
            Try
                SetIndexcbxFunction(.InputFunction(nZone))
            Catch ex As Exception
            End Try
            myClsSafeSet.SetProperty(Of String)(txtSensorAnd, "Text", .InputAnded(nZone).ToString())
            ' The option list is first fully unchecked, then each flag bit in InputFlags ticks its
            ' own item. Item positions do not follow the bit order: supervision maps to item 7 and
            ' the relay bit to item 0.
            lock = True
            For k = 0 To myClbOption.Items.Count - 1
                CkhUnchkCB(k, False)
            Next
            If (.InputFlags(nZone) And .mkSupevision) > 0 Then
                CkhUnchkCB(7, True)
            End If
            If (.InputFlags(nZone) And .mkTrackInput) > 0 Then
                CkhUnchkCB(5, True)
            End If
            If (.InputFlags(nZone) And .mkTrackOutput) > 0 Then
                CkhUnchkCB(6, True)
            End If
            If (.InputFlags(nZone) And .mkDinDOn) > 0 Then
                CkhUnchkCB(8, True)
            End If
            If (.InputFlags(nZone) And .mkGoSirenInt) > 0 Then
                CkhUnchkCB(2, True)
            End If
            If (.InputFlags(nZone) And .mkGoSirenExt) > 0 Then
                CkhUnchkCB(1, True)
            End If
            If (.InputFlags(nZone) And .mkSetRelay) > 0 Then
                CkhUnchkCB(0, True)
            End If
            If (.InputFlags(nZone) And .mkTxComparsa) > 0 Then
                CkhUnchkCB(3, True)
            End If
            If (.InputFlags(nZone) And .mkTxRipristino) > 0 Then
                CkhUnchkCB(4, True)
            End If
            lock = False
            Try
                myClsSafeSet.SetProperty(Of String)(txtSensorName, "Text", .ZoneName(nZone).ToString())
            Catch ex As Exception
            End Try
            ' Panel k (1..MaxZone) reads parameter index k-1 through idxPar. lockCheckBox stays
            ' True for the rest of the method, so the combo changes made here are not written back
            ' by comboClick.
            idxPar = 0
            lockCheckBox = True
            For k = 1 To MaxZone
                ' The zone label is lit whenever its input mode differs from Disabled.
                If .InputMode(idxPar) <> .Disabled Then
                    lblZname_Array(k).BackColor = ZoneOnColor
                Else
                    lblZname_Array(k).BackColor = nullZoneColor
                End If
                ' All five area labels are reset before each zone is evaluated. A 24-hour or panic
                ' function lights only its own label and skips areas A/B/C. Otherwise each area
                ' lights with the OR or AND colour by its mask value. For example, maskAreaA =
                ' valInOr and maskAreaC = valInAnd colour A as OR and C as AND, and leave B dark.
                lblAname_Array(k).BackColor = nullAreaColor
                lblBname_Array(k).BackColor = nullAreaColor
                lblCname_Array(k).BackColor = nullAreaColor
                lbl24name_array(k).BackColor = nullAreaColor
                lblSOSname_array(k).BackColor = nullAreaColor
                If .InputFunction(idxPar) = InputFunct24 Then
                    lbl24name_array(k).BackColor = Area24OnColor
                ElseIf .InputFunction(idxPar) = InputFuncPANI Then
                    lblSOSname_array(k).BackColor = Area24OnColor
                Else
                    If .maskAreaA(idxPar) = .valInOr Then
                        lblAname_Array(k).BackColor = AreaOrColor
                        lbl24name_array(k).BackColor = nullAreaColor
                    End If
                    If .maskAreaA(idxPar) = .valInAnd Then
                        lblAname_Array(k).BackColor = AreaAndColor
                        lbl24name_array(k).BackColor = nullAreaColor
                    End If
                    If .maskAreaB(idxPar) = .valInOr Then
                        lblBname_Array(k).BackColor = AreaOrColor
                        lbl24name_array(k).BackColor = nullAreaColor
                    End If
                    If .maskAreaB(idxPar) = .valInAnd Then
                        lblBname_Array(k).BackColor = AreaAndColor
                        lbl24name_array(k).BackColor = nullAreaColor
                    End If
                    If .maskAreaC(idxPar) = .valInOr Then
                        lblCname_Array(k).BackColor = AreaOrColor
                        lbl24name_array(k).BackColor = nullAreaColor
                    End If
                    If .maskAreaC(idxPar) = .valInAnd Then
                        lblCname_Array(k).BackColor = AreaAndColor
                        lbl24name_array(k).BackColor = nullAreaColor
                    End If
                End If
                ' The per-zone combo shows the mapInputForId3 entry at the same 0-based index.
                SetThreadSafeProperty(Of Integer)(comboInput_Array(k), Function() comboInput_Array(k).SelectedIndex, .mapInputForId3(idxPar))
                idxPar = idxPar + 1
            Next
            ' ContactId values below 100 are replaced with 130 and stored back into myPar, so
            ' simply viewing a zone can change its parameters. For example, a stored 0 is shown
            ' and kept as 130.
            If .ContactId(nZone) < 100 Then
                .ContactId(nZone) = 130
            End If
            myClsSafeSet.SetProperty(Of String)(txtSensorCode, "Text", .ContactId(nZone).ToString())
            ' Entries 64 to 69 of mapInputForId3 sit past the per-zone entries and feed six
            ' dedicated combos. They are not in combo order: 69 goes to panic, while 67 and 68 go
            ' to the two tamper combos.
            SetThreadSafeProperty(Of Integer)(cmbA, Function() cmbA.SelectedIndex, .mapInputForId3(64))
            SetThreadSafeProperty(Of Integer)(cmbB, Function() cmbB.SelectedIndex, .mapInputForId3(65))
            SetThreadSafeProperty(Of Integer)(cmbC, Function() cmbC.SelectedIndex, .mapInputForId3(66))
            SetThreadSafeProperty(Of Integer)(cmbPanicPerseo, Function() cmbPanicPerseo.SelectedIndex, .mapInputForId3(69))
            SetThreadSafeProperty(Of Integer)(cmbTampintPerseo, Function() cmbTampintPerseo.SelectedIndex, .mapInputForId3(67))
            SetThreadSafeProperty(Of Integer)(cmbTampextPerseo, Function() cmbTampextPerseo.SelectedIndex, .mapInputForId3(68))
            ' A MarcaSensori value other than 0, 1 or 2 leaves the label text unchanged.
            If .MarcaSensori = 0 Then
                myClsSafeSet.SetProperty(Of String)(lblMarcaSensori, "Text", "-")
            ElseIf .MarcaSensori = 1 Then
                myClsSafeSet.SetProperty(Of String)(lblMarcaSensori, "Text", "AMC")
            ElseIf .MarcaSensori = 2 Then
                myClsSafeSet.SetProperty(Of String)(lblMarcaSensori, "Text", "SILENTRON")
            End If
            ' The suffix on panels 9 to 16 depends on TypeDeviceOn485(8): a value of 5 gives "-F",
            ' anything else gives "-W". This overrides the labels CreateView set at start-up.
            If locPAR.TypeDeviceOn485(8) = 5 Then
                For k = 9 To 16
                    myClsSafeSet.SetProperty(Of String)(lblZname_Array(k), "Text", "Zona " & k.ToString() & "-F")
                Next
            Else
                For k = 9 To 16
                    myClsSafeSet.SetProperty(Of String)(lblZname_Array(k), "Text", "Zona " & k.ToString() & "-W")
                Next
            End If
            lockCheckBox = True
            ' The check boxes are set through Invoke with the dChkChk delegate, which runs
            ' fdChkChk on the control's UI thread. Each box is cleared first, then ticked only
            ' when its condition holds.
            chkImpDunia.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkImpDunia, False})
            chkPanicDunia.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkPanicDunia, False})
            ' If formBase.rbT is unchecked, both notify bits are forced on in myPar and both boxes
            ' stay cleared. If it is checked, the sense is inverted: a box is ticked when its bit
            ' is clear.
            If Not My.Forms.formBase.rbT.Checked Then
                .FlagsNotify = .FlagsNotify Or .mkImpiantoSuUno
                .FlagsNotify = .FlagsNotify Or .mkPanicoSuDue
            Else
                If (.FlagsNotify And .mkImpiantoSuUno) = 0 Then
                    chkImpDunia.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkImpDunia, True})
                End If
                If (.FlagsNotify And .mkPanicoSuDue) = 0 Then
                    chkPanicDunia.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkPanicDunia, True})
                End If
            End If
            ' chkTxImpianto follows mkNotifInsDis directly and is ticked only when the bit is set.
            chkTxImpianto.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkTxImpianto, False})
            If (.FlagsNotify And .mkNotifInsDis) > 0 Then
                chkTxImpianto.Invoke(New dChkChk(AddressOf fdChkChk), New Object() {chkTxImpianto, True})
            End If
            lockCheckBox = False
        End With
    End Sub

    ''' <summary>
    ''' Lays out MaxLabelRaw rows of panels, 7 per row, each shifted by the template size plus a
    ''' gap. For example, the panel at row 1, column 2 gets Left = gbMaster.Left +
    ''' 2*(gbMaster.Width+4) and Top = gbMaster.Top + (gbMaster.Height+3).
    ''' </summary>
    Private Sub CreateView()
        Dim nIdx As Integer = 1
        Dim nCol As Integer = 7
        Dim nRow As Integer = MaxLabelRaw
        Dim gapX As Integer = 4
        Dim gapY As Integer = 3
        Dim sItem As String = ""
        Dim stepX As Integer = gbMaster.Width + gapX
        Dim stepY As Integer = gbMaster.Height + gapY
        For r As Integer = 0 To nRow - 1
            For c As Integer = 0 To nCol - 1
                ' Arrays are filled from index 1 upward. Every control's Tag holds that index, and
                ' the handlers use it to find the zone.
                gb_Array(nIdx) = New GroupBox()
                gb_Array(nIdx).Top = gbMaster.Top + r * stepY
                gb_Array(nIdx).Left = gbMaster.Left + c * stepX
                gb_Array(nIdx).Width = gbMaster.Width
                gb_Array(nIdx).Height = gbMaster.Height
                gb_Array(nIdx).BackColor = gbMaster.BackColor
                gb_Array(nIdx).FlatStyle = gbMaster.FlatStyle
                gb_Array(nIdx).Font = gbMaster.Font
                gb_Array(nIdx).Text = ""
                gb_Array(nIdx).Tag = nIdx
                pnlZone.Controls.Add(gb_Array(nIdx))
                gb_Array(nIdx).BringToFront()

                lblZname_Array(nIdx) = New Label()
                lblAname_Array(nIdx) = New Label()
                lblBname_Array(nIdx) = New Label()
                lblCname_Array(nIdx) = New Label()
                lbl24name_array(nIdx) = New Label()
                lblSOSname_array(nIdx) = New Label()
                comboInput_Array(nIdx) = New ComboBox()

                lblZname_Array(nIdx).Name = "lblZname"
                lblAname_Array(nIdx).Name = "lblAname"
                lblBname_Array(nIdx).Name = "lblBname"
                lblCname_Array(nIdx).Name = "lblCname"
                lbl24name_array(nIdx).Name = "lbl24name"
                lblSOSname_array(nIdx).Name = "lblSOSname"
                comboInput_Array(nIdx).Name = "cbinp"

                lblZname_Array(nIdx).Top = lblBaseZOff.Top
                lblZname_Array(nIdx).Left = lblBaseZOff.Left
                lblZname_Array(nIdx).Width = lblBaseZOff.Width
                lblZname_Array(nIdx).Height = lblBaseZOff.Height
                lblZname_Array(nIdx).BorderStyle = BorderStyle.FixedSingle
                lblZname_Array(nIdx).BackColor = lblBaseZOff.BackColor
                lblZname_Array(nIdx).ForeColor = lblBaseZOff.ForeColor
                lblZname_Array(nIdx).Font = lblBaseZOff.Font
                lblZname_Array(nIdx).TextAlign = ContentAlignment.MiddleCenter
                lblZname_Array(nIdx).Tag = nIdx

                comboInput_Array(nIdx).Top = cmbBase.Top
                comboInput_Array(nIdx).Left = cmbBase.Left
                comboInput_Array(nIdx).Width = cmbBase.Width
                comboInput_Array(nIdx).Height = cmbBase.Height
                comboInput_Array(nIdx).BackColor = cmbBase.BackColor
                comboInput_Array(nIdx).ForeColor = cmbBase.ForeColor
                comboInput_Array(nIdx).Font = cmbBase.Font
                comboInput_Array(nIdx).Tag = nIdx
                ' Copies the first 17 items of cmbBase by selecting each in turn, so cmbBase must
                ' hold at least 17 items. Afterwards cmbBase is left selected at index 16.
                For j As Integer = 0 To 16
                    cmbBase.SelectedIndex = j
                    sItem = cmbBase.SelectedItem.ToString()
                    comboInput_Array(nIdx).Items.Add(sItem)
                Next
                ' Once a control is parented to its panel, its Top/Left are measured from the
                ' group box. This lets the template positions be reused unchanged inside every
                ' panel.
                comboInput_Array(nIdx).Parent = gb_Array(nIdx)
                comboInput_Array(nIdx).SelectedIndex = 0

                ' Panels 1 to 8 get the "-F" suffix and later ones "-W". DisplayValue may later
                ' relabel panels 9 to 16.
                If nIdx < 9 Then
                    lblZname_Array(nIdx).Text = "Zona " & nIdx.ToString() & "-F"
                Else
                    lblZname_Array(nIdx).Text = "Zona " & nIdx.ToString() & "-W"
                End If
                lblZname_Array(nIdx).Parent = gb_Array(nIdx)

                lblAname_Array(nIdx).Top = lblBaseA.Top
                lblAname_Array(nIdx).Left = lblBaseA.Left
                lblAname_Array(nIdx).Width = lblBaseA.Width
                lblAname_Array(nIdx).Height = lblBaseA.Height
                lblAname_Array(nIdx).BorderStyle = BorderStyle.FixedSingle
                lblAname_Array(nIdx).BackColor = lblBaseA.BackColor
                lblAname_Array(nIdx).ForeColor = lblBaseA.ForeColor
                lblAname_Array(nIdx).Font = lblBaseA.Font
                lblAname_Array(nIdx).TextAlign = ContentAlignment.MiddleCenter
                lblAname_Array(nIdx).Tag = nIdx
                lblAname_Array(nIdx).Text = "A"
                lblAname_Array(nIdx).Parent = gb_Array(nIdx)

                lblBname_Array(nIdx).Top = lblBaseB.Top
                lblBname_Array(nIdx).Left = lblBaseB.Left
                lblBname_Array(nIdx).Width = lblBaseB.Width
                lblBname_Array(nIdx).Height = lblBaseB.Height
                lblBname_Array(nIdx).BorderStyle = BorderStyle.FixedSingle
                lblBname_Array(nIdx).BackColor = lblBaseB.BackColor
                lblBname_Array(nIdx).ForeColor = lblBaseB.ForeColor
                lblBname_Array(nIdx).Font = lblBaseB.Font
                lblBname_Array(nIdx).TextAlign = ContentAlignment.MiddleCenter
                lblBname_Array(nIdx).Tag = nIdx
                lblBname_Array(nIdx).Text = "B"
                lblBname_Array(nIdx).Parent = gb_Array(nIdx)

                lblCname_Array(nIdx).Top = lblBaseC.Top
                lblCname_Array(nIdx).Left = lblBaseC.Left
                lblCname_Array(nIdx).Width = lblBaseC.Width
                lblCname_Array(nIdx).Height = lblBaseC.Height
                lblCname_Array(nIdx).BorderStyle = BorderStyle.FixedSingle
                lblCname_Array(nIdx).BackColor = lblBaseC.BackColor
                lblCname_Array(nIdx).ForeColor = lblBaseC.ForeColor
                lblCname_Array(nIdx).Font = lblBaseC.Font
                lblCname_Array(nIdx).TextAlign = ContentAlignment.MiddleCenter
                lblCname_Array(nIdx).Tag = nIdx
                lblCname_Array(nIdx).Text = "C"
                lblCname_Array(nIdx).Parent = gb_Array(nIdx)

                lbl24name_array(nIdx).Top = lblBase24hOff.Top
                lbl24name_array(nIdx).Left = lblBase24hOff.Left
                lbl24name_array(nIdx).Width = lblBase24hOff.Width
                lbl24name_array(nIdx).Height = lblBase24hOff.Height
                lbl24name_array(nIdx).BorderStyle = BorderStyle.FixedSingle
                lbl24name_array(nIdx).BackColor = lblBase24hOff.BackColor
                lbl24name_array(nIdx).ForeColor = lblBase24hOff.ForeColor
                lbl24name_array(nIdx).Font = lblBase24hOff.Font
                lbl24name_array(nIdx).TextAlign = ContentAlignment.MiddleCenter
                lbl24name_array(nIdx).Tag = nIdx
                lbl24name_array(nIdx).Text = "24 ORE"
                lbl24name_array(nIdx).Parent = gb_Array(nIdx)

                lblSOSname_array(nIdx).Top = lblBaseSOSOff.Top
                lblSOSname_array(nIdx).Left = lblBaseSOSOff.Left
                lblSOSname_array(nIdx).Width = lblBaseSOSOff.Width
                lblSOSname_array(nIdx).Height = lblBaseSOSOff.Height
                lblSOSname_array(nIdx).BorderStyle = BorderStyle.FixedSingle
                lblSOSname_array(nIdx).BackColor = lblBaseSOSOff.BackColor
                lblSOSname_array(nIdx).ForeColor = lblBaseSOSOff.ForeColor
                lblSOSname_array(nIdx).Font = lblBaseSOSOff.Font
                lblSOSname_array(nIdx).TextAlign = ContentAlignment.MiddleCenter
                lblSOSname_array(nIdx).Tag = nIdx
                lblSOSname_array(nIdx).Text = "SOS"
                lblSOSname_array(nIdx).Parent = gb_Array(nIdx)

                ' A double-click on any of the six labels goes to lblZoneArea_click. A single
                ' click selects the zone only on the zone-name label. Combo changes go to
                ' comboClick.
                AddHandler lblZname_Array(nIdx).DoubleClick, AddressOf lblZoneArea_click
                AddHandler lblAname_Array(nIdx).DoubleClick, AddressOf lblZoneArea_click
                AddHandler lblBname_Array(nIdx).DoubleClick, AddressOf lblZoneArea_click
                AddHandler lblCname_Array(nIdx).DoubleClick, AddressOf lblZoneArea_click
                AddHandler lbl24name_array(nIdx).DoubleClick, AddressOf lblZoneArea_click
                AddHandler lblSOSname_array(nIdx).DoubleClick, AddressOf lblZoneArea_click
                AddHandler lblZname_Array(nIdx).Click, AddressOf set_gbBackGround
                AddHandler comboInput_Array(nIdx).SelectedIndexChanged, AddressOf comboClick

                nIdx = nIdx + 1
            Next
            ' With MaxZone equal to MAXPERSEO, rows after index 3 hold only 4 panels. Rows 0 to 3
            ' give 28 panels, and each later row adds 4.
            If MaxZone = MAXPERSEO AndAlso r = 3 Then
                nCol = 4
            End If
        Next
    End Sub

    ''' <summary>
    ''' Stores the picked index in mapInputForId3 at the combo's 0-based zone, then selects that
    ''' zone as if its name label were clicked. The lockCheckBox guard makes it skip the combo
    ''' changes DisplayValue itself makes, which would otherwise write back and re-enter.
    ''' </summary>
    Private Sub comboClick(sender As Object, e As EventArgs)
        If Not lockCheckBox Then
            lockCheckBox = True
            Dim cb As ComboBox = CType(sender, ComboBox)
            Dim nTag As Integer = CInt(cb.Tag)
            Dim nSel As Integer = cb.SelectedIndex
            locPAR.mapInputForId3(nTag - 1) = CByte(nSel)
            set_gbBackGround(lblZname_Array(nTag), e)
            lockCheckBox = False
        End If
    End Sub

    ''' <summary>
    ''' Before switching zone, any pending edit is committed for the zone currently shown, but only
    ''' when txtChanged is set and that zone is within 1..64. The index passed is 0-based. Parse
    ''' errors are ignored, and selection goes on regardless.
    ''' </summary>
    Private Sub set_gbBackGround(sender As Object, e As EventArgs)
        Dim nZone As Integer = 1
        Try
            nZone = CInt(txtSensorNumber.Text)
            If nZone > 0 And nZone < 65 AndAlso txtChanged Then
                ConfirmTxtValue(nZone - 1)
            End If
        Catch ex As Exception
        End Try
        SetInfoZone(sender, e, True)
    End Sub

    ''' <summary>
    ''' sender must be a Label whose Tag holds the 1-based zone number. The details are refreshed
    ''' only when ParAvailable is set.
    ''' </summary>
    Private Sub SetInfoZone(sender As Object, e As EventArgs, setBackColor As Boolean)
        Dim lbl As Label = CType(sender, Label)
        Dim nZone As Integer = CInt(lbl.Tag)
        txtSensorNumber.Text = nZone.ToString()
        If ParAvailable Then
            DisplayValue(locPAR)
        End If
        If setBackColor Then
            ' The previous highlight is restored to the template colour. Any exception, such as
            ' when nothing has been highlighted yet, is ignored.
            Try
                CType(oldgb_select, GroupBox).BackColor = gbMaster.BackColor
            Catch ex As Exception
            End Try
            gbEvidence(lbl.Parent, e)
        End If
    End Sub

    ''' <summary>
    ''' Marks the given group box as selected and keeps it in oldgb_select, so the next selection
    ''' can reset it.
    ''' </summary>
    Private Sub gbEvidence(sender As Object, e As EventArgs)
        Dim gb As GroupBox = CType(sender, GroupBox)
        gb.BackColor = Color.OrangeRed
        oldgb_select = gb
    End Sub
End Class
