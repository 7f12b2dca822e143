Partial Class formBase
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart12()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formBase))
        Me.txtlbk5.TabIndex = 73
        Me.Label66.AutoSize = True
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label66.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label66.Location = New System.Drawing.Point(20, 41)
        Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(60, 13)
        Me.Label66.TabIndex = 65
        Me.Label66.Text = "Blocco 1:"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label74.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label74.Location = New System.Drawing.Point(20, 108)
        Me.Label74.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(60, 13)
        Me.Label74.TabIndex = 72
        Me.Label74.Text = "Blocco 4:"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label68.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label68.Location = New System.Drawing.Point(20, 63)
        Me.Label68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(60, 13)
        Me.Label68.TabIndex = 68
        Me.Label68.Text = "Blocco 2:"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlbk4
        '
        Me.txtlbk4.Location = New System.Drawing.Point(117, 104)
        Me.txtlbk4.Name = "txtlbk4"
        Me.txtlbk4.ReadOnly = True
        Me.txtlbk4.Size = New System.Drawing.Size(78, nLabelMix)
        Me.txtlbk4.TabIndex = 71
        '
        'txtlbk3
        '
        Me.txtlbk3.Location = New System.Drawing.Point(117, 82)
        Me.txtlbk3.Name = "txtlbk3"
        Me.txtlbk3.ReadOnly = True
        Me.txtlbk3.Size = New System.Drawing.Size(78, nLabelMix)
        Me.txtlbk3.TabIndex = 69
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label73.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label73.Location = New System.Drawing.Point(20, 86)
        Me.Label73.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(60, 13)
        Me.Label73.TabIndex = 70
        Me.Label73.Text = "Blocco 3:"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnSetTranspIOT)
        Me.GroupBox6.Controls.Add(Me.Label169)
        Me.GroupBox6.Controls.Add(Me.txtTarget)
        Me.GroupBox6.Controls.Add(Me.txtStringTarget)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.Label65)
        Me.GroupBox6.Controls.Add(Me.txtix)
        Me.GroupBox6.Controls.Add(Me.btnSetTranspGsm)
        Me.GroupBox6.Controls.Add(Me.Label52)
        Me.GroupBox6.Controls.Add(Me.Label23)
        Me.GroupBox6.Controls.Add(Me.txtV8)
        Me.GroupBox6.Controls.Add(Me.chkStringa)
        Me.GroupBox6.Controls.Add(Me.Label50)
        Me.GroupBox6.Controls.Add(Me.txtnitem)
        Me.GroupBox6.Controls.Add(Me.txtV7)
        Me.GroupBox6.Controls.Add(Me.Label49)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Controls.Add(Me.btnWrTarget)
        Me.GroupBox6.Controls.Add(Me.txtV6)
        Me.GroupBox6.Controls.Add(Me.btnRdTarget)
        Me.GroupBox6.Controls.Add(Me.Label44)
        Me.GroupBox6.Controls.Add(Me.Label27)
        Me.GroupBox6.Controls.Add(Me.txtV5)
        Me.GroupBox6.Controls.Add(Me.txtlng)
        Me.GroupBox6.Controls.Add(Me.Label43)
        Me.GroupBox6.Controls.Add(Me.txtV1)
        Me.GroupBox6.Controls.Add(Me.txtV4)
        Me.GroupBox6.Controls.Add(Me.Label28)
        Me.GroupBox6.Controls.Add(Me.Label42)
        Me.GroupBox6.Controls.Add(Me.txtV2)
        Me.GroupBox6.Controls.Add(Me.txtV3)
        Me.GroupBox6.Controls.Add(Me.Label41)
        Me.GroupBox6.Location = New System.Drawing.Point(7, 12)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(465, 335)
        Me.GroupBox6.TabIndex = nLabelZone
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "READ/WRITE TARGET SINGOLI"
        '
        'btnSetTranspIOT
        '
        Me.btnSetTranspIOT.Location = New System.Drawing.Point(301, 36)
        Me.btnSetTranspIOT.Name = "btnSetTranspIOT"
        Me.btnSetTranspIOT.Size = New System.Drawing.Size(154, 21)
        Me.btnSetTranspIOT.TabIndex = 882
        Me.btnSetTranspIOT.Text = "Set Trasnsparent iOT"
        Me.btnSetTranspIOT.UseVisualStyleBackColor = True
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.BackColor = System.Drawing.Color.Transparent
        Me.Label169.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label169.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label169.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label169.Location = New System.Drawing.Point(303, 60)
        Me.Label169.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(135, 26)
        Me.Label169.TabIndex = 824
        Me.Label169.Text = "Per richiesta STATUS " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "basta il solo Target ""?"""
        Me.Label169.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTarget
        '
        Me.txtTarget.Location = New System.Drawing.Point(195, 20)
        Me.txtTarget.Name = "txtTarget"
        Me.txtTarget.Size = New System.Drawing.Size(100, 22)
        Me.txtTarget.TabIndex = 0
        '
        'txtStringTarget
        '
        Me.txtStringTarget.Location = New System.Drawing.Point(99, 148)
        Me.txtStringTarget.Name = "txtStringTarget"
        Me.txtStringTarget.Size = New System.Drawing.Size(349, 22)
        Me.txtStringTarget.TabIndex = 61
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label22.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label22.Location = New System.Drawing.Point(17, 24)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(135, 13)
        Me.Label22.TabIndex = nlblOut
        Me.Label22.Text = "STRINGA DEL TARGET"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label65.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label65.Location = New System.Drawing.Point(13, 151)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(65, 13)
        Me.Label65.TabIndex = 62
        Me.Label65.Text = "STRINGA:"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtix
        '
        Me.txtix.Location = New System.Drawing.Point(195, 43)
        Me.txtix.Name = "txtix"
        Me.txtix.Size = New System.Drawing.Size(100, 22)
        Me.txtix.TabIndex = 33
        '
        'btnSetTranspGsm
        '
        Me.btnSetTranspGsm.Location = New System.Drawing.Point(301, 13)
        Me.btnSetTranspGsm.Name = "btnSetTranspGsm"
        Me.btnSetTranspGsm.Size = New System.Drawing.Size(154, 21)
        Me.btnSetTranspGsm.TabIndex = 881
        Me.btnSetTranspGsm.Text = "Set Trasnsparent Gsm"
        Me.btnSetTranspGsm.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label52.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label52.Location = New System.Drawing.Point(254, 308)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(93, 13)
        Me.Label52.TabIndex = 54
        Me.Label52.Text = "Valore - Byte 8"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label23.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label23.Location = New System.Drawing.Point(17, 47)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(102, 13)
        Me.Label23.TabIndex = 34
        Me.Label23.Text = "Indice base item"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtV8
        '
        Me.txtV8.Location = New System.Drawing.Point(387, 305)
        Me.txtV8.Name = "txtV8"
        Me.txtV8.Size = New System.Drawing.Size(61, 22)
        Me.txtV8.TabIndex = 53
        '
        'chkStringa
        '
        Me.chkStringa.AutoSize = True
        Me.chkStringa.Location = New System.Drawing.Point(238, 126)
        Me.chkStringa.Name = "chkStringa"
        Me.chkStringa.Size = New System.Drawing.Size(134, 20)
        Me.chkStringa.TabIndex = 63
        Me.chkStringa.Text = "Write Tipo Stringa"
        Me.chkStringa.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label50.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label50.Location = New System.Drawing.Point(254, 282)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(93, 13)
        Me.Label50.TabIndex = 52
        Me.Label50.Text = "Valore - Byte 7"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtnitem
        '
        Me.txtnitem.Location = New System.Drawing.Point(195, 66)
        Me.txtnitem.Name = "txtnitem"
        Me.txtnitem.Size = New System.Drawing.Size(100, 22)
        Me.txtnitem.TabIndex = 35
        '
        'txtV7
        '
        Me.txtV7.Location = New System.Drawing.Point(387, 279)
        Me.txtV7.Name = "txtV7"
        Me.txtV7.Size = New System.Drawing.Size(61, 22)
        Me.txtV7.TabIndex = 51
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label49.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label49.Location = New System.Drawing.Point(254, 257)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(93, 13)
        Me.Label49.TabIndex = 50
        Me.Label49.Text = "Valore - Byte 6"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label26.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label26.Location = New System.Drawing.Point(nLabelMix, 70)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(83, 13)
        Me.Label26.TabIndex = 36
        Me.Label26.Text = "Numero Item"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnWrTarget
        '
        Me.btnWrTarget.Location = New System.Drawing.Point(234, 91)
        Me.btnWrTarget.Name = "btnWrTarget"
        Me.btnWrTarget.Size = New System.Drawing.Size(204, 30)
        Me.btnWrTarget.TabIndex = 60
        Me.btnWrTarget.Text = "WRITE TARGET"
        Me.btnWrTarget.UseVisualStyleBackColor = True
        '
        'txtV6
        '
        Me.txtV6.Location = New System.Drawing.Point(387, 253)
        Me.txtV6.Name = "txtV6"
        Me.txtV6.Size = New System.Drawing.Size(61, 22)
        Me.txtV6.TabIndex = 49
        '
        'btnRdTarget
        '
        Me.btnRdTarget.Location = New System.Drawing.Point(16, 91)
        Me.btnRdTarget.Name = "btnRdTarget"
        Me.btnRdTarget.Size = New System.Drawing.Size(204, 30)
        Me.btnRdTarget.TabIndex = 59
        Me.btnRdTarget.Text = "READ TARGET"
        Me.btnRdTarget.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label44.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label44.Location = New System.Drawing.Point(254, 231)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(93, 13)
        Me.Label44.TabIndex = 48
        Me.Label44.Text = "Valore - Byte 5"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label27.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label27.Location = New System.Drawing.Point(13, 186)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(253, 13)
        Me.Label27.TabIndex = 38
        Me.Label27.Text = "Lunghezza dati (byte) da scrivere [max. 8]"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtV5
        '
        Me.txtV5.Location = New System.Drawing.Point(387, 227)
        Me.txtV5.Name = "txtV5"
        Me.txtV5.Size = New System.Drawing.Size(61, 22)
        Me.txtV5.TabIndex = 47
        '
        'txtlng
        '
        Me.txtlng.Location = New System.Drawing.Point(387, 183)
        Me.txtlng.Name = "txtlng"
        Me.txtlng.Size = New System.Drawing.Size(61, 22)
        Me.txtlng.TabIndex = 37
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label43.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label43.Location = New System.Drawing.Point(26, 308)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(93, 13)
        Me.Label43.TabIndex = 46
        Me.Label43.Text = "Valore - Byte 4"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtV1
        '
        Me.txtV1.Location = New System.Drawing.Point(159, 227)
        Me.txtV1.Name = "txtV1"
        Me.txtV1.Size = New System.Drawing.Size(61, 22)
        Me.txtV1.TabIndex = 39
        '
        'txtV4
        '
        Me.txtV4.Location = New System.Drawing.Point(159, 305)
        Me.txtV4.Name = "txtV4"
        Me.txtV4.Size = New System.Drawing.Size(61, 22)
        Me.txtV4.TabIndex = 45
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label28.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label28.Location = New System.Drawing.Point(26, 231)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(93, 13)
        Me.Label28.TabIndex = 40
        Me.Label28.Text = "Valore - Byte 1"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label42.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label42.Location = New System.Drawing.Point(26, 282)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(93, 13)
        Me.Label42.TabIndex = 44
        Me.Label42.Text = "Valore - Byte 3"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtV2
        '
        Me.txtV2.Location = New System.Drawing.Point(159, 253)
        Me.txtV2.Name = "txtV2"
        Me.txtV2.Size = New System.Drawing.Size(61, 22)
        Me.txtV2.TabIndex = 41
        '
        'txtV3
        '
        Me.txtV3.Location = New System.Drawing.Point(159, 279)
        Me.txtV3.Name = "txtV3"
        Me.txtV3.Size = New System.Drawing.Size(61, 22)
        Me.txtV3.TabIndex = 43
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label41.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label41.Location = New System.Drawing.Point(26, 257)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(93, 13)
        Me.Label41.TabIndex = 42
        Me.Label41.Text = "Valore - Byte 2"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.pnlCollaudo)
        Me.TabPage7.Location = New System.Drawing.Point(4, 34)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(970, 425)
        Me.TabPage7.TabIndex = 13
        Me.TabPage7.Tag = "11"
        Me.TabPage7.Text = "COLLAUDO"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'pnlCollaudo
        '
        Me.pnlCollaudo.Controls.Add(Me.Panel17)
        Me.pnlCollaudo.Controls.Add(Me.btnCollaudoRead)
        Me.pnlCollaudo.Controls.Add(Me.posPnlComAree)
        Me.pnlCollaudo.Controls.Add(Me.posPnlIcon)
        Me.pnlCollaudo.Controls.Add(Me.posPnlZone)
        Me.pnlCollaudo.Controls.Add(Me.posPnlAree)
        Me.pnlCollaudo.Controls.Add(Me.posPnlOutput)
        Me.pnlCollaudo.Location = New System.Drawing.Point(5, 4)
        Me.pnlCollaudo.Name = "pnlCollaudo"
        Me.pnlCollaudo.Size = New System.Drawing.Size(960, 393)
        Me.pnlCollaudo.TabIndex = 824
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel17.Location = New System.Drawing.Point(623, 309)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(334, 79)
        Me.Panel17.TabIndex = 873
        '
        'posPnlComAree
        '
        Me.posPnlComAree.Controls.Add(Me.Label198)
        Me.posPnlComAree.Location = New System.Drawing.Point(623, 228)
        Me.posPnlComAree.Name = "posPnlComAree"
        Me.posPnlComAree.Size = New System.Drawing.Size(308, 73)
        Me.posPnlComAree.TabIndex = 872
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.BackColor = System.Drawing.Color.Transparent
        Me.Label198.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label198.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label198.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label198.Location = New System.Drawing.Point(107, nlblOut)
        Me.Label198.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(102, 13)
        Me.Label198.TabIndex = 826
        Me.Label198.Text = "COMANDO AREE"
        Me.Label198.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label198.Visible = False
        '
        'posPnlIcon
        '
        Me.posPnlIcon.Controls.Add(Me.Label192)
        Me.posPnlIcon.Location = New System.Drawing.Point(168, 5)
        Me.posPnlIcon.Name = "posPnlIcon"
        Me.posPnlIcon.Size = New System.Drawing.Size(497, 78)
        Me.posPnlIcon.TabIndex = 834
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.BackColor = System.Drawing.Color.Transparent
        Me.Label192.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label192.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label192.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label192.Location = New System.Drawing.Point(157, 35)
        Me.Label192.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(134, 13)
        Me.Label192.TabIndex = 826
        Me.Label192.Text = "ICONE DIAGNOSTICA"
        Me.Label192.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label192.Visible = False
        '
        'posPnlZone
        '
        Me.posPnlZone.Controls.Add(Me.Label196)
        Me.posPnlZone.Location = New System.Drawing.Point(168, 89)
        Me.posPnlZone.Name = "posPnlZone"
        Me.posPnlZone.Size = New System.Drawing.Size(449, 212)
        Me.posPnlZone.TabIndex = 835
        '
        'Label196
        '
        Me.Label196.AutoSize = True
        Me.Label196.BackColor = System.Drawing.Color.Transparent
        Me.Label196.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label196.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label196.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label196.Location = New System.Drawing.Point(175, 91)
        Me.Label196.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(80, 13)
        Me.Label196.TabIndex = 826
        Me.Label196.Text = "STATO ZONE"
        Me.Label196.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label196.Visible = False
        '
        'posPnlAree
        '
        Me.posPnlAree.Controls.Add(Me.Label188)
        Me.posPnlAree.Location = New System.Drawing.Point(671, 5)
        Me.posPnlAree.Name = "posPnlAree"
        Me.posPnlAree.Size = New System.Drawing.Size(255, 78)
        Me.posPnlAree.TabIndex = 871
        '
        'Label188
        '
        Me.Label188.AutoSize = True
        Me.Label188.BackColor = System.Drawing.Color.Transparent
        Me.Label188.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label188.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label188.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label188.Location = New System.Drawing.Point(59, 37)
        Me.Label188.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(78, 13)
        Me.Label188.TabIndex = 825
        Me.Label188.Text = "STATO AREE"
        Me.Label188.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label188.Visible = False
        '
        'posPnlOutput
        '
        Me.posPnlOutput.Controls.Add(Me.Label200)
        Me.posPnlOutput.Location = New System.Drawing.Point(623, 89)
        Me.posPnlOutput.Name = "posPnlOutput"
        Me.posPnlOutput.Size = New System.Drawing.Size(334, 133)
        Me.posPnlOutput.TabIndex = 870
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.BackColor = System.Drawing.Color.Transparent
        Me.Label200.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label200.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label200.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label200.Location = New System.Drawing.Point(107, 57)
        Me.Label200.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(92, 13)
        Me.Label200.TabIndex = 826
        Me.Label200.Text = "STATO USCITE"
        Me.Label200.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label200.Visible = False
        '
        'TabPage12
        '
        Me.TabPage12.BackColor = System.Drawing.SystemColors.ControlDark
        Me.TabPage12.Controls.Add(Me.Label182)
        Me.TabPage12.Controls.Add(Me.btnCloseId3)
        Me.TabPage12.Controls.Add(Me.pnlDB)
        Me.TabPage12.Controls.Add(Me.btnInOut)
        Me.TabPage12.Controls.Add(Me.pnlLearn)
        Me.TabPage12.Controls.Add(Me.pnlId3)
        Me.TabPage12.Controls.Add(Me.Panel24)
        Me.TabPage12.Location = New System.Drawing.Point(4, 34)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(970, 425)
        Me.TabPage12.TabIndex = 14
        Me.TabPage12.Tag = "12"
        Me.TabPage12.Text = "TAB DI APPOGGIO"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label182.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label182.Location = New System.Drawing.Point(11, 7)
        Me.Label182.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(234, 14)
        Me.Label182.TabIndex = 869
        Me.Label182.Text = "TAB DI APPOGGIO OGGETTI VARI"
        Me.Label182.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlDB
        '
        Me.pnlDB.BackColor = System.Drawing.Color.Crimson
        Me.pnlDB.Controls.Add(Me.btnCloseDB)
        Me.pnlDB.Controls.Add(Me.lblDB)
        Me.pnlDB.Controls.Add(Me.rbCopia)
        Me.pnlDB.Controls.Add(Me.lblCodeDB)
        Me.pnlDB.Controls.Add(Me.Label175)
        Me.pnlDB.Controls.Add(Me.Label174)
        Me.pnlDB.Controls.Add(Me.Label173)
        Me.pnlDB.Controls.Add(Me.lblDataArchivio)
        Me.pnlDB.Controls.Add(Me.lblIdentArchivio)
        Me.pnlDB.Controls.Add(Me.lblArchivio)
        Me.pnlDB.Location = New System.Drawing.Point(135, 231)
        Me.pnlDB.Name = "pnlDB"
        Me.pnlDB.Size = New System.Drawing.Size(626, 68)
        Me.pnlDB.TabIndex = 866
        Me.pnlDB.Visible = False
        '
        'btnCloseDB
        '
        Me.btnCloseDB.BackColor = System.Drawing.Color.Gainsboro
        Me.btnCloseDB.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btnCloseDB.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnCloseDB.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCloseDB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseDB.Location = New System.Drawing.Point(486, 34)
        Me.btnCloseDB.Name = "btnCloseDB"
        Me.btnCloseDB.Size = New System.Drawing.Size(123, 26)
        Me.btnCloseDB.TabIndex = 1
        Me.btnCloseDB.Text = "Chiudi"
        Me.btnCloseDB.UseVisualStyleBackColor = False
        '
        'lblDB
        '
        Me.lblDB.AutoSize = True
        Me.lblDB.BackColor = System.Drawing.Color.White
        Me.lblDB.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDB.ForeColor = System.Drawing.Color.Black
        Me.lblDB.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDB.Location = New System.Drawing.Point(598, 0)
        Me.lblDB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDB.Name = "lblDB"
        Me.lblDB.Size = New System.Drawing.Size(14, 13)
        Me.lblDB.TabIndex = 872
        Me.lblDB.Text = "P"
        Me.lblDB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDB.Visible = False
        '
        'rbCopia
        '
        Me.rbCopia.AutoSize = True
        Me.rbCopia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCopia.ForeColor = System.Drawing.Color.Black
        Me.rbCopia.Location = New System.Drawing.Point(486, 12)
        Me.rbCopia.Name = "rbCopia"
        Me.rbCopia.Size = New System.Drawing.Size(115, nLabelMix)
        Me.rbCopia.TabIndex = 867
        Me.rbCopia.Text = "Copia Parametri" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.rbCopia.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbCopia.UseVisualStyleBackColor = True
        Me.rbCopia.Visible = False
        '
        'lblCodeDB
        '
        Me.lblCodeDB.AutoSize = True
        Me.lblCodeDB.BackColor = System.Drawing.Color.Transparent
        Me.lblCodeDB.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeDB.ForeColor = System.Drawing.Color.Yellow
        Me.lblCodeDB.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCodeDB.Location = New System.Drawing.Point(139, 46)
        Me.lblCodeDB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCodeDB.Name = "lblCodeDB"
        Me.lblCodeDB.Size = New System.Drawing.Size(55, 13)
        Me.lblCodeDB.TabIndex = 872
        Me.lblCodeDB.Text = "XXXXXX"
        Me.lblCodeDB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.BackColor = System.Drawing.Color.Transparent
        Me.Label175.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label175.ForeColor = System.Drawing.Color.Black
        Me.Label175.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label175.Location = New System.Drawing.Point(220, 45)
        Me.Label175.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(36, 15)
        Me.Label175.TabIndex = 871
        Me.Label175.Text = "Data:"
        Me.Label175.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.BackColor = System.Drawing.Color.Transparent
        Me.Label174.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label174.ForeColor = System.Drawing.Color.Black
        Me.Label174.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label174.Location = New System.Drawing.Point(4, 45)
        Me.Label174.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(110, 15)
        Me.Label174.TabIndex = 870
        Me.Label174.Text = "CODICE Periferica:"
        Me.Label174.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.BackColor = System.Drawing.Color.Transparent
        Me.Label173.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label173.ForeColor = System.Drawing.Color.Black
        Me.Label173.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label173.Location = New System.Drawing.Point(4, 27)
        Me.Label173.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(104, 15)
        Me.Label173.TabIndex = 869
        Me.Label173.Text = "IDENT Periferica: "
        Me.Label173.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDataArchivio
        '
        Me.lblDataArchivio.AutoSize = True
        Me.lblDataArchivio.BackColor = System.Drawing.Color.Transparent
        Me.lblDataArchivio.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataArchivio.ForeColor = System.Drawing.Color.Yellow
        Me.lblDataArchivio.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDataArchivio.Location = New System.Drawing.Point(266, 46)
        Me.lblDataArchivio.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDataArchivio.Name = "lblDataArchivio"
        Me.lblDataArchivio.Size = New System.Drawing.Size(47, 13)
        Me.lblDataArchivio.TabIndex = 868
        Me.lblDataArchivio.Text = "1/1/1"
        Me.lblDataArchivio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIdentArchivio
        '
        Me.lblIdentArchivio.AutoSize = True
        Me.lblIdentArchivio.BackColor = System.Drawing.Color.Transparent
        Me.lblIdentArchivio.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdentArchivio.ForeColor = System.Drawing.Color.Yellow
        Me.lblIdentArchivio.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblIdentArchivio.Location = New System.Drawing.Point(139, 28)
        Me.lblIdentArchivio.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIdentArchivio.Name = "lblIdentArchivio"
        Me.lblIdentArchivio.Size = New System.Drawing.Size(71, 13)
        Me.lblIdentArchivio.TabIndex = 867
        Me.lblIdentArchivio.Text = "XXXXXXXX"
        Me.lblIdentArchivio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblArchivio
        '
        Me.lblArchivio.AutoSize = True
        Me.lblArchivio.BackColor = System.Drawing.Color.Transparent
        Me.lblArchivio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArchivio.ForeColor = System.Drawing.Color.Black
        Me.lblArchivio.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblArchivio.Location = New System.Drawing.Point(6, 5)
        Me.lblArchivio.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblArchivio.Name = "lblArchivio"
        Me.lblArchivio.Size = New System.Drawing.Size(247, 15)
        Me.lblArchivio.TabIndex = 866
        Me.lblArchivio.Text = "CONSULTAZIONE ARCHIVIO LOCALE " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lblArchivio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnInOut
        '
        Me.btnInOut.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInOut.FlatAppearance.BorderColor = System.Drawing.Color.Chocolate
        Me.btnInOut.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnInOut.FlatAppearance.MouseOverBackColor = System.Drawing.Color.SteelBlue
        Me.btnInOut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInOut.ForeColor = System.Drawing.Color.White
        Me.btnInOut.Image = CType(resources.GetObject("btnInOut.Image"), System.Drawing.Image)
        Me.btnInOut.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnInOut.Location = New System.Drawing.Point(11, 245)
        Me.btnInOut.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnInOut.Name = "btnInOut"
        Me.btnInOut.Size = New System.Drawing.Size(113, 156)
        Me.btnInOut.TabIndex = 804
        Me.btnInOut.Tag = "3"
        Me.btnInOut.Text = "INGRESSI" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FILARI"
        Me.btnInOut.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnInOut.UseVisualStyleBackColor = True
        '
        'pnlLearn
        '
        Me.pnlLearn.BackColor = System.Drawing.Color.Crimson
        Me.pnlLearn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlLearn.Controls.Add(Me.btnStopLearnTelec)
        Me.pnlLearn.Controls.Add(Me.lblLearnTelec)
        Me.pnlLearn.Location = New System.Drawing.Point(135, 304)
        Me.pnlLearn.Name = "pnlLearn"
        Me.pnlLearn.Size = New System.Drawing.Size(453, 115)
        Me.pnlLearn.TabIndex = 865
        Me.pnlLearn.Visible = False
        '
        'lblLearnTelec
        '
        Me.lblLearnTelec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLearnTelec.ForeColor = System.Drawing.Color.Yellow
        Me.lblLearnTelec.Location = New System.Drawing.Point(30, 9)
        Me.lblLearnTelec.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLearnTelec.Name = "lblLearnTelec"
        Me.lblLearnTelec.Size = New System.Drawing.Size(390, 36)
        Me.lblLearnTelec.TabIndex = 808
        Me.lblLearnTelec.Text = "APPRENDIMENTO TELECOMANDO WIRELESS IN CORSO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "...Far apprendere il nuovo codice entro 30 secondi..."
        Me.lblLearnTelec.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlId3
        '
        Me.pnlId3.AutoScroll = True
        Me.pnlId3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlId3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlId3.Controls.Add(Me.lblInput16)
        Me.pnlId3.Controls.Add(Me.Label180)
        Me.pnlId3.Controls.Add(Me.lblInput15)
        Me.pnlId3.Controls.Add(Me.Label186)
        Me.pnlId3.Controls.Add(Me.lblInput14)
        Me.pnlId3.Controls.Add(Me.Label190)
        Me.pnlId3.Controls.Add(Me.lblInput13)
        Me.pnlId3.Controls.Add(Me.Label194)
        Me.pnlId3.Controls.Add(Me.lblInput12)
        Me.pnlId3.Controls.Add(Me.Label197)
        Me.pnlId3.Controls.Add(Me.lblInput11)
        Me.pnlId3.Controls.Add(Me.Label199)
        Me.pnlId3.Controls.Add(Me.lblInput10)
        Me.pnlId3.Controls.Add(Me.Label201)
        Me.pnlId3.Controls.Add(Me.lblInput9)
        Me.pnlId3.Controls.Add(Me.Label203)
        Me.pnlId3.Controls.Add(Me.lblInput8)
        Me.pnlId3.Controls.Add(Me.Label189)
        Me.pnlId3.Controls.Add(Me.lblInput7)
        Me.pnlId3.Controls.Add(Me.Label191)
        Me.pnlId3.Controls.Add(Me.lblInput6)
        Me.pnlId3.Controls.Add(Me.Label193)
        Me.pnlId3.Controls.Add(Me.lblInput5)
        Me.pnlId3.Controls.Add(Me.Label195)
        Me.pnlId3.Controls.Add(Me.lblInput4)
        Me.pnlId3.Controls.Add(Me.Label187)
        Me.pnlId3.Controls.Add(Me.lblInput3)
        Me.pnlId3.Controls.Add(Me.Label184)
        Me.pnlId3.Controls.Add(Me.lblInput2)
        Me.pnlId3.Controls.Add(Me.Label181)
        Me.pnlId3.Controls.Add(Me.lblInput1)
        Me.pnlId3.Controls.Add(Me.Label178)
        Me.pnlId3.Controls.Add(Me.Label2)
        Me.pnlId3.Location = New System.Drawing.Point(11, 24)
        Me.pnlId3.Name = "pnlId3"
        Me.pnlId3.Size = New System.Drawing.Size(430, 150)
        Me.pnlId3.TabIndex = 867
        Me.pnlId3.Visible = False
        '
        'lblInput16
        '
        Me.lblInput16.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblInput16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInput16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblInput16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInput16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lblInput16.Location = New System.Drawing.Point(250, 184)
        Me.lblInput16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInput16.Name = "lblInput16"
        Me.lblInput16.Size = New System.Drawing.Size(164, 18)
        Me.lblInput16.TabIndex = 898
        Me.lblInput16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label180.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label180.Location = New System.Drawing.Point(221, 185)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(23, 14)
        Me.Label180.TabIndex = 897
        Me.Label180.Text = "16"
        Me.Label180.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInput15
        '
        Me.lblInput15.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblInput15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInput15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblInput15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInput15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lblInput15.Location = New System.Drawing.Point(250, 162)
        Me.lblInput15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInput15.Name = "lblInput15"
        Me.lblInput15.Size = New System.Drawing.Size(164, 18)
        Me.lblInput15.TabIndex = 896
        Me.lblInput15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label186
        '
        Me.Label186.AutoSize = True
        Me.Label186.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label186.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label186.Location = New System.Drawing.Point(221, 163)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(23, 14)
        Me.Label186.TabIndex = 895
        Me.Label186.Text = "15"
        Me.Label186.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInput14
        '
        Me.lblInput14.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblInput14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInput14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblInput14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInput14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lblInput14.Location = New System.Drawing.Point(250, 141)
        Me.lblInput14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInput14.Name = "lblInput14"
        Me.lblInput14.Size = New System.Drawing.Size(164, 18)
        Me.lblInput14.TabIndex = 894
        Me.lblInput14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label190.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label190.Location = New System.Drawing.Point(221, 142)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(23, 14)
        Me.Label190.TabIndex = 893
        Me.Label190.Text = "14"
        Me.Label190.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInput13
        '
        Me.lblInput13.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblInput13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInput13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblInput13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInput13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lblInput13.Location = New System.Drawing.Point(250, 120)
        Me.lblInput13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInput13.Name = "lblInput13"
        Me.lblInput13.Size = New System.Drawing.Size(164, 18)
        Me.lblInput13.TabIndex = 892
        Me.lblInput13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label194.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label194.Location = New System.Drawing.Point(221, 121)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(23, 14)
        Me.Label194.TabIndex = 891
        Me.Label194.Text = "13"
        Me.Label194.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInput12
        '
        Me.lblInput12.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblInput12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInput12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblInput12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInput12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lblInput12.Location = New System.Drawing.Point(34, 184)
        Me.lblInput12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInput12.Name = "lblInput12"
        Me.lblInput12.Size = New System.Drawing.Size(164, 18)
        Me.lblInput12.TabIndex = 890
        Me.lblInput12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label197
        '
        Me.Label197.AutoSize = True
        Me.Label197.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label197.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label197.Location = New System.Drawing.Point(5, 185)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(23, 14)
        Me.Label197.TabIndex = 889
        Me.Label197.Text = "12"
        Me.Label197.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInput11
        '
        Me.lblInput11.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblInput11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInput11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblInput11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInput11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lblInput11.Location = New System.Drawing.Point(34, 162)
        Me.lblInput11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInput11.Name = "lblInput11"
        Me.lblInput11.Size = New System.Drawing.Size(164, 18)
        Me.lblInput11.TabIndex = 888
        Me.lblInput11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label199.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label199.Location = New System.Drawing.Point(5, 163)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(23, 14)
        Me.Label199.TabIndex = 887
        Me.Label199.Text = "11"
        Me.Label199.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInput10
        '
        Me.lblInput10.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblInput10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInput10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblInput10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInput10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lblInput10.Location = New System.Drawing.Point(34, 141)
        Me.lblInput10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInput10.Name = "lblInput10"
        Me.lblInput10.Size = New System.Drawing.Size(164, 18)
        Me.lblInput10.TabIndex = 886
        Me.lblInput10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label201.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label201.Location = New System.Drawing.Point(5, 142)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(23, 14)
        Me.Label201.TabIndex = 885
        Me.Label201.Text = "10"
        Me.Label201.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInput9
        '
        Me.lblInput9.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblInput9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInput9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblInput9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInput9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lblInput9.Location = New System.Drawing.Point(34, 120)
        Me.lblInput9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInput9.Name = "lblInput9"
        Me.lblInput9.Size = New System.Drawing.Size(164, 18)
        Me.lblInput9.TabIndex = 884
        Me.lblInput9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label203
        '
        Me.Label203.AutoSize = True
        Me.Label203.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label203.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label203.Location = New System.Drawing.Point(5, 121)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(15, 14)
        Me.Label203.TabIndex = 883
        Me.Label203.Text = "9"
        Me.Label203.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInput8
        '
        Me.lblInput8.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblInput8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInput8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblInput8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInput8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lblInput8.Location = New System.Drawing.Point(250, 91)
        Me.lblInput8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInput8.Name = "lblInput8"
        Me.lblInput8.Size = New System.Drawing.Size(164, 18)
        Me.lblInput8.TabIndex = 882
        Me.lblInput8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label189
        '
        Me.Label189.AutoSize = True
        Me.Label189.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label189.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label189.Location = New System.Drawing.Point(221, 92)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(15, 14)
        Me.Label189.TabIndex = 881
        Me.Label189.Text = "8"
        Me.Label189.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInput7
        '
        Me.lblInput7.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblInput7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInput7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblInput7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInput7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lblInput7.Location = New System.Drawing.Point(250, 70)
        Me.lblInput7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInput7.Name = "lblInput7"
        Me.lblInput7.Size = New System.Drawing.Size(164, 18)
        Me.lblInput7.TabIndex = 880
        Me.lblInput7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label191
        '
        Me.Label191.AutoSize = True
        Me.Label191.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label191.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label191.Location = New System.Drawing.Point(221, 71)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(15, 14)
        Me.Label191.TabIndex = 879
        Me.Label191.Text = "7"
        Me.Label191.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInput6
        '
        Me.lblInput6.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblInput6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInput6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblInput6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInput6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lblInput6.Location = New System.Drawing.Point(250, 49)
        Me.lblInput6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInput6.Name = "lblInput6"
        Me.lblInput6.Size = New System.Drawing.Size(164, 18)
        Me.lblInput6.TabIndex = 878
        Me.lblInput6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label193
        '
        Me.Label193.AutoSize = True
        Me.Label193.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label193.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label193.Location = New System.Drawing.Point(221, 50)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(15, 14)
        Me.Label193.TabIndex = 877
        Me.Label193.Text = "6"
        Me.Label193.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInput5
        '
        Me.lblInput5.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblInput5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInput5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblInput5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInput5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lblInput5.Location = New System.Drawing.Point(250, 28)
        Me.lblInput5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInput5.Name = "lblInput5"
    End Sub
End Class
