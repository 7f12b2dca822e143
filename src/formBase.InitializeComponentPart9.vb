Partial Public Class formBase
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formBase))
        Me.TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(970, 425)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Tag = "2"
        Me.TabPage2.Text = " RUBRICA GSM-SMS "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label105)
        Me.GroupBox10.Controls.Add(Me.PictureBox8)
        Me.GroupBox10.Controls.Add(Me.chkReset)
        Me.GroupBox10.Controls.Add(Me.txtForReset)
        Me.GroupBox10.Controls.Add(Me.Label10)
        Me.GroupBox10.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox10.Location = New System.Drawing.Point(3, 165)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(690, 246)
        Me.GroupBox10.TabIndex = 892
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "RESET"
        '
        'Label105
        '
        Me.Label105.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.Label105.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label105.Location = New System.Drawing.Point(82, 77)
        Me.Label105.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(597, 155)
        Me.Label105.TabIndex = 884
        Me.Label105.Text = resources.GetString("Label105.Text")
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(25, 123)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(50, 53)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox8.TabIndex = 885
        Me.PictureBox8.TabStop = False
        '
        'chkReset
        '
        Me.chkReset.AutoSize = True
        Me.chkReset.Checked = True
        Me.chkReset.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReset.ForeColor = System.Drawing.Color.MediumBlue
        Me.chkReset.Location = New System.Drawing.Point(14, 22)
        Me.chkReset.Margin = New System.Windows.Forms.Padding(4)
        Me.chkReset.Name = "chkReset"
        Me.chkReset.Size = New System.Drawing.Size(486, 20)
        Me.chkReset.TabIndex = 390
        Me.chkReset.Text = "Abilita reset generale della periferica in caso di mancato colloquio prolungato"
        Me.chkReset.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label10.Location = New System.Drawing.Point(10, 52)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(221, 16)
        Me.Label10.TabIndex = 389
        Me.Label10.Text = "Tempo di Mancato Colloquio [ORE]"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label202
        '
        Me.Label202.BackColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label202.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label202.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label202.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label202.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label202.Location = New System.Drawing.Point(4, 130)
        Me.Label202.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(689, 24)
        Me.Label202.TabIndex = 894
        Me.Label202.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel34
        '
        Me.Panel34.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.Panel34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel34.Controls.Add(Me.Label179)
        Me.Panel34.Controls.Add(Me.Label166)
        Me.Panel34.Location = New System.Drawing.Point(703, 10)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Size = New System.Drawing.Size(262, 399)
        Me.Panel34.TabIndex = 807
        '
        'Label166
        '
        Me.Label166.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label166.ForeColor = System.Drawing.Color.Black
        Me.Label166.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label166.Location = New System.Drawing.Point(10, 208)
        Me.Label166.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(240, 185)
        Me.Label166.TabIndex = 884
        Me.Label166.Text = resources.GetString("Label166.Text")
        Me.Label166.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label166.Visible = False
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.Label57)
        Me.GroupBox15.Controls.Add(Me.chkSms1)
        Me.GroupBox15.Controls.Add(Me.txtSmsToServer)
        Me.GroupBox15.Controls.Add(Me.txtPhone1)
        Me.GroupBox15.Controls.Add(Me.Label39)
        Me.GroupBox15.Controls.Add(Me.txtWinSmsServer)
        Me.GroupBox15.Controls.Add(Me.Label24)
        Me.GroupBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox15.Location = New System.Drawing.Point(4, 3)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(689, 114)
        Me.GroupBox15.TabIndex = 804
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "SMS"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label57.Location = New System.Drawing.Point(10, nlblOut)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(259, 16)
        Me.Label57.TabIndex = 883
        Me.Label57.Text = "N° di telefono della Centrale Operativa [+..]"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage3.Controls.Add(Me.TabControl2)
        Me.TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage3.Location = New System.Drawing.Point(4, 34)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(970, 425)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Tag = "3"
        Me.TabPage3.Text = " CENTRALE HOME"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl2.Controls.Add(Me.TabPage11)
        Me.TabControl2.Controls.Add(Me.TabPage14)
        Me.TabControl2.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl2.Location = New System.Drawing.Point(7, 4)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(965, 413)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage11
        '
        Me.TabPage11.BackColor = System.Drawing.Color.Transparent
        Me.TabPage11.Controls.Add(Me.pnlAree)
        Me.TabPage11.Location = New System.Drawing.Point(4, 28)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(957, 381)
        Me.TabPage11.TabIndex = 0
        Me.TabPage11.Text = " IMPOSTAZIONI GENERALI "
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'pnlAree
        '
        Me.pnlAree.BackColor = System.Drawing.Color.White
        Me.pnlAree.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlAree.Controls.Add(Me.Label222)
        Me.pnlAree.Controls.Add(Me.pnlStartx)
        Me.pnlAree.Controls.Add(Me.Panel43)
        Me.pnlAree.Controls.Add(Me.Panel27)
        Me.pnlAree.Controls.Add(Me.CheckBox1)
        Me.pnlAree.Controls.Add(Me.gbxLevel)
        Me.pnlAree.Controls.Add(Me.gbxAcustic)
        Me.pnlAree.Controls.Add(Me.GroupBox30)
        Me.pnlAree.Controls.Add(Me.btnWireless)
        Me.pnlAree.Controls.Add(Me.gbxSwitch)
        Me.pnlAree.Controls.Add(Me.gbxTimeCycle)
        Me.pnlAree.Controls.Add(Me.btnSynoptic)
        Me.pnlAree.Controls.Add(Me.btnSetting)
        Me.pnlAree.Location = New System.Drawing.Point(6, 3)
        Me.pnlAree.Name = "pnlAree"
        Me.pnlAree.Size = New System.Drawing.Size(945, 375)
        Me.pnlAree.TabIndex = 0
        '
        'Label222
        '
        Me.Label222.AutoSize = True
        Me.Label222.BackColor = System.Drawing.Color.Transparent
        Me.Label222.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label222.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label222.Location = New System.Drawing.Point(82, 8)
        Me.Label222.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(253, 18)
        Me.Label222.TabIndex = 896
        Me.Label222.Text = "[Parametri non applicabili a MicroNet]"
        Me.Label222.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlStartx
        '
        Me.pnlStartx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlStartx.Controls.Add(Me.Label147)
        Me.pnlStartx.Controls.Add(Me.chkTxLowBattSens)
        Me.pnlStartx.Controls.Add(Me.chkTxFault)
        Me.pnlStartx.Controls.Add(Me.chkTxExclude)
        Me.pnlStartx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlStartx.Location = New System.Drawing.Point(342, 17)
        Me.pnlStartx.Name = "pnlStartx"
        Me.pnlStartx.Size = New System.Drawing.Size(339, 83)
        Me.pnlStartx.TabIndex = 820
        Me.pnlStartx.Visible = False
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label147.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label147.Location = New System.Drawing.Point(4, 3)
        Me.Label147.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(110, 13)
        Me.Label147.TabIndex = 892
        Me.Label147.Text = "Per Centrale BridaNex"
        Me.Label147.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkTxLowBattSens
        '
        Me.chkTxLowBattSens.AutoSize = True
        Me.chkTxLowBattSens.BackColor = System.Drawing.Color.Transparent
        Me.chkTxLowBattSens.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTxLowBattSens.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.chkTxLowBattSens.Location = New System.Drawing.Point(22, 21)
        Me.chkTxLowBattSens.Margin = New System.Windows.Forms.Padding(4)
        Me.chkTxLowBattSens.Name = "chkTxLowBattSens"
        Me.chkTxLowBattSens.Size = New System.Drawing.Size(226, nLabelMix)
        Me.chkTxLowBattSens.TabIndex = 111
        Me.chkTxLowBattSens.Text = "Batterie Sensore Scariche (BridaNex)"
        Me.chkTxLowBattSens.UseVisualStyleBackColor = False
        '
        'chkTxFault
        '
        Me.chkTxFault.AutoSize = True
        Me.chkTxFault.BackColor = System.Drawing.Color.Transparent
        Me.chkTxFault.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTxFault.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.chkTxFault.Location = New System.Drawing.Point(22, 40)
        Me.chkTxFault.Margin = New System.Windows.Forms.Padding(4)
        Me.chkTxFault.Name = "chkTxFault"
        Me.chkTxFault.Size = New System.Drawing.Size(166, nLabelMix)
        Me.chkTxFault.TabIndex = 104
        Me.chkTxFault.Text = "Avaria Sensore (BridaNex)"
        Me.chkTxFault.UseVisualStyleBackColor = False
        '
        'chkTxExclude
        '
        Me.chkTxExclude.AutoSize = True
        Me.chkTxExclude.BackColor = System.Drawing.Color.Transparent
        Me.chkTxExclude.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTxExclude.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.chkTxExclude.Location = New System.Drawing.Point(22, 59)
        Me.chkTxExclude.Margin = New System.Windows.Forms.Padding(4)
        Me.chkTxExclude.Name = "chkTxExclude"
        Me.chkTxExclude.Size = New System.Drawing.Size(193, nLabelMix)
        Me.chkTxExclude.TabIndex = 108
        Me.chkTxExclude.Text = "Esclusione Sensore (BridaNex)"
        Me.chkTxExclude.UseVisualStyleBackColor = False
        '
        'Panel43
        '
        Me.Panel43.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.Panel43.Location = New System.Drawing.Point(806, 235)
        Me.Panel43.Name = "Panel43"
        Me.Panel43.Size = New System.Drawing.Size(126, 131)
        Me.Panel43.TabIndex = 821
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.Panel27.Location = New System.Drawing.Point(7, 346)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(925, 20)
        Me.Panel27.TabIndex = 820
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.CheckBox1.Location = New System.Drawing.Point(87, 34)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(225, 36)
        Me.CheckBox1.TabIndex = 820
        Me.CheckBox1.Text = "Formato messaggi per " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DUNIALINK esteso su 16 Ingressi"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'gbxLevel
        '
        Me.gbxLevel.BackColor = System.Drawing.Color.Transparent
        Me.gbxLevel.Controls.Add(Me.Label114)
        Me.gbxLevel.Controls.Add(Me.Label113)
        Me.gbxLevel.Controls.Add(Me.txtLevelBuzz)
        Me.gbxLevel.Controls.Add(Me.txtLevelSir)
        Me.gbxLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxLevel.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbxLevel.Location = New System.Drawing.Point(85, 157)
        Me.gbxLevel.Name = "gbxLevel"
        Me.gbxLevel.Size = New System.Drawing.Size(285, 49)
        Me.gbxLevel.TabIndex = 806
        Me.gbxLevel.TabStop = False
        Me.gbxLevel.Text = "Livelli"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label114.Location = New System.Drawing.Point(160, 24)
        Me.Label114.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(47, 16)
        Me.Label114.TabIndex = 812
        Me.Label114.Text = "Sirena"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label113.Location = New System.Drawing.Point(5, 24)
        Me.Label113.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(48, 16)
        Me.Label113.TabIndex = 811
        Me.Label113.Text = "Buzzer"
        Me.Label113.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbxAcustic
        '
        Me.gbxAcustic.BackColor = System.Drawing.Color.Transparent
        Me.gbxAcustic.Controls.Add(Me.chkRingOut)
        Me.gbxAcustic.Controls.Add(Me.chkRingIn)
        Me.gbxAcustic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxAcustic.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbxAcustic.Location = New System.Drawing.Point(85, 76)
        Me.gbxAcustic.Name = "gbxAcustic"
        Me.gbxAcustic.Size = New System.Drawing.Size(232, 79)
        Me.gbxAcustic.TabIndex = 812
        Me.gbxAcustic.TabStop = False
        Me.gbxAcustic.Text = "Segnalazioni  Acustiche"
        '
        'chkRingOut
        '
        Me.chkRingOut.AutoSize = True
        Me.chkRingOut.BackColor = System.Drawing.Color.Transparent
        Me.chkRingOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRingOut.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.chkRingOut.Location = New System.Drawing.Point(9, 26)
        Me.chkRingOut.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.chkRingOut.Name = "chkRingOut"
        Me.chkRingOut.Size = New System.Drawing.Size(176, 20)
        Me.chkRingOut.TabIndex = 806
        Me.chkRingOut.Text = "Durante Tempo di Uscita"
        Me.chkRingOut.UseVisualStyleBackColor = False
        '
        'chkRingIn
        '
        Me.chkRingIn.AutoSize = True
        Me.chkRingIn.BackColor = System.Drawing.Color.Transparent
        Me.chkRingIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRingIn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.chkRingIn.Location = New System.Drawing.Point(9, 52)
        Me.chkRingIn.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.chkRingIn.Name = "chkRingIn"
        Me.chkRingIn.Size = New System.Drawing.Size(190, 20)
        Me.chkRingIn.TabIndex = 807
        Me.chkRingIn.Text = "Durante Tempo di Ingresso"
        Me.chkRingIn.UseVisualStyleBackColor = False
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.rbNormal)
        Me.GroupBox30.Controls.Add(Me.rbLower)
        Me.GroupBox30.Controls.Add(Me.rbOff)
        Me.GroupBox30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox30.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox30.Location = New System.Drawing.Point(342, 106)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(340, 49)
        Me.GroupBox30.TabIndex = 809
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "Volume Sirena in Stato Parziale o Spento"
        '
        'rbNormal
        '
        Me.rbNormal.AutoSize = True
        Me.rbNormal.BackColor = System.Drawing.Color.Transparent
        Me.rbNormal.Checked = True
        Me.rbNormal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNormal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.rbNormal.Location = New System.Drawing.Point(7, 23)
        Me.rbNormal.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.rbNormal.Name = "rbNormal"
        Me.rbNormal.Size = New System.Drawing.Size(78, 20)
        Me.rbNormal.TabIndex = 256
        Me.rbNormal.TabStop = True
        Me.rbNormal.Text = "Normale"
        Me.rbNormal.UseVisualStyleBackColor = False
        '
        'rbLower
        '
        Me.rbLower.AutoSize = True
        Me.rbLower.BackColor = System.Drawing.Color.Transparent
        Me.rbLower.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbLower.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.rbLower.Location = New System.Drawing.Point(99, 23)
        Me.rbLower.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.rbLower.Name = "rbLower"
        Me.rbLower.Size = New System.Drawing.Size(82, 20)
        Me.rbLower.TabIndex = 257
        Me.rbLower.Text = "Attenuato"
        Me.rbLower.UseVisualStyleBackColor = False
        '
        'rbOff
        '
        Me.rbOff.AutoSize = True
        Me.rbOff.BackColor = System.Drawing.Color.Transparent
        Me.rbOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.rbOff.Location = New System.Drawing.Point(204, 23)
        Me.rbOff.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.rbOff.Name = "rbOff"
        Me.rbOff.Size = New System.Drawing.Size(111, 20)
        Me.rbOff.TabIndex = 118
        Me.rbOff.Text = "Sirena Spenta"
        Me.rbOff.UseVisualStyleBackColor = False
        '
        'gbxSwitch
        '
        Me.gbxSwitch.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.gbxSwitch.BackColor = System.Drawing.Color.Transparent
        Me.gbxSwitch.Controls.Add(Me.Label111)
        Me.gbxSwitch.Controls.Add(Me.txtNumSwitch)
        Me.gbxSwitch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxSwitch.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbxSwitch.Location = New System.Drawing.Point(446, 157)
        Me.gbxSwitch.Name = "gbxSwitch"
        Me.gbxSwitch.Size = New System.Drawing.Size(236, 49)
        Me.gbxSwitch.TabIndex = 811
        Me.gbxSwitch.TabStop = False
        Me.gbxSwitch.Text = "Ingressi Switch"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label111.Location = New System.Drawing.Point(10, 24)
        Me.Label111.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(67, 16)
        Me.Label111.TabIndex = 807
        Me.Label111.Text = "N° Impulsi"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbxTimeCycle
        '
        Me.gbxTimeCycle.BackColor = System.Drawing.Color.Transparent
        Me.gbxTimeCycle.Controls.Add(Me.lblConsecutive)
        Me.gbxTimeCycle.Controls.Add(Me.txtNumNoLife)
        Me.gbxTimeCycle.Controls.Add(Me.lblCheckSurvive)
        Me.gbxTimeCycle.Controls.Add(Me.txtWirLife)
        Me.gbxTimeCycle.Controls.Add(Me.lblBefore)
        Me.gbxTimeCycle.Controls.Add(Me.txtAlarmExclude)
        Me.gbxTimeCycle.Controls.Add(Me.lblMaxCycle)
        Me.gbxTimeCycle.Controls.Add(Me.txtMaxCycle)
        Me.gbxTimeCycle.Controls.Add(Me.lblTimePause)
        Me.gbxTimeCycle.Controls.Add(Me.txtPause)
        Me.gbxTimeCycle.Controls.Add(Me.txtCycle)
        Me.gbxTimeCycle.Controls.Add(Me.lblTimeAlarm)
        Me.gbxTimeCycle.Controls.Add(Me.lblTimeOutput)
        Me.gbxTimeCycle.Controls.Add(Me.txtTimeOut)
        Me.gbxTimeCycle.Controls.Add(Me.lblTimeInput)
        Me.gbxTimeCycle.Controls.Add(Me.txtTimeIn)
        Me.gbxTimeCycle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxTimeCycle.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbxTimeCycle.Location = New System.Drawing.Point(7, 217)
        Me.gbxTimeCycle.Margin = New System.Windows.Forms.Padding(4)
        Me.gbxTimeCycle.Name = "gbxTimeCycle"
        Me.gbxTimeCycle.Padding = New System.Windows.Forms.Padding(4)
        Me.gbxTimeCycle.Size = New System.Drawing.Size(791, 124)
        Me.gbxTimeCycle.TabIndex = 236
        Me.gbxTimeCycle.TabStop = False
        Me.gbxTimeCycle.Text = "Tempi e Cicli di Allarme"
        '
        'lblConsecutive
        '
        Me.lblConsecutive.AutoSize = True
        Me.lblConsecutive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConsecutive.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.lblConsecutive.Location = New System.Drawing.Point(370, 100)
        Me.lblConsecutive.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblConsecutive.Name = "lblConsecutive"
        Me.lblConsecutive.Size = New System.Drawing.Size(243, 16)
        Me.lblConsecutive.TabIndex = 252
        Me.lblConsecutive.Text = "N° mancate sopravvivenze consecutive"
        Me.lblConsecutive.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCheckSurvive
        '
        Me.lblCheckSurvive.AutoSize = True
        Me.lblCheckSurvive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckSurvive.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.lblCheckSurvive.Location = New System.Drawing.Point(370, 74)
        Me.lblCheckSurvive.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCheckSurvive.Name = "lblCheckSurvive"
        Me.lblCheckSurvive.Size = New System.Drawing.Size(285, 16)
        Me.lblCheckSurvive.TabIndex = 250
        Me.lblCheckSurvive.Text = "Tempo check Sopravvivenza Wireless [minuti]"
        Me.lblCheckSurvive.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBefore
        '
        Me.lblBefore.AutoSize = True
        Me.lblBefore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBefore.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.lblBefore.Location = New System.Drawing.Point(370, 46)
        Me.lblBefore.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBefore.Name = "lblBefore"
        Me.lblBefore.Size = New System.Drawing.Size(304, 16)
        Me.lblBefore.TabIndex = 248
        Me.lblBefore.Text = "Allarmi consecutivi per Autoesclusione delle Zone"
        Me.lblBefore.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMaxCycle
        '
        Me.lblMaxCycle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMaxCycle.AutoSize = True
        Me.lblMaxCycle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxCycle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.lblMaxCycle.Location = New System.Drawing.Point(370, 22)
        Me.lblMaxCycle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMaxCycle.Name = "lblMaxCycle"
        Me.lblMaxCycle.Size = New System.Drawing.Size(275, 16)
        Me.lblMaxCycle.TabIndex = 242
        Me.lblMaxCycle.Text = "N° Massimo Cicli di Allarme Sirena giornalieri"
        Me.lblMaxCycle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTimePause
        '
        Me.lblTimePause.AutoSize = True
        Me.lblTimePause.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimePause.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.lblTimePause.Location = New System.Drawing.Point(9, 102)
        Me.lblTimePause.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTimePause.Name = "lblTimePause"
        Me.lblTimePause.Size = New System.Drawing.Size(167, 16)
        Me.lblTimePause.TabIndex = 240
        Me.lblTimePause.Text = "Tempo di Pausa [secondi]"
        Me.lblTimePause.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTimeAlarm
        '
        Me.lblTimeAlarm.AutoSize = True
        Me.lblTimeAlarm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeAlarm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.lblTimeAlarm.Location = New System.Drawing.Point(9, 65)
        Me.lblTimeAlarm.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTimeAlarm.Name = "lblTimeAlarm"
        Me.lblTimeAlarm.Size = New System.Drawing.Size(207, nlblOut)
        Me.lblTimeAlarm.TabIndex = 238
        Me.lblTimeAlarm.Text = "Tempo di un Ciclo di Allarme" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Relay e Sirena Interna) [secondi]"
        Me.lblTimeAlarm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTimeOutput
        '
        Me.lblTimeOutput.AutoSize = True
        Me.lblTimeOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeOutput.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.lblTimeOutput.Location = New System.Drawing.Point(9, 44)
        Me.lblTimeOutput.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTimeOutput.Name = "lblTimeOutput"
        Me.lblTimeOutput.Size = New System.Drawing.Size(152, 16)
        Me.lblTimeOutput.TabIndex = 236
        Me.lblTimeOutput.Text = "Tempo Uscita [secondi]"
        Me.lblTimeOutput.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTimeInput
        '
        Me.lblTimeInput.AutoSize = True
        Me.lblTimeInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeInput.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.lblTimeInput.Location = New System.Drawing.Point(9, 22)
        Me.lblTimeInput.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTimeInput.Name = "lblTimeInput"
        Me.lblTimeInput.Size = New System.Drawing.Size(166, 16)
        Me.lblTimeInput.TabIndex = 234
        Me.lblTimeInput.Text = "Tempo Ingresso [secondi]"
        Me.lblTimeInput.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage14
        '
        Me.TabPage14.BackColor = System.Drawing.Color.Transparent
        Me.TabPage14.Controls.Add(Me.pnlUser)
        Me.TabPage14.Location = New System.Drawing.Point(4, 28)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.Size = New System.Drawing.Size(957, 381)
        Me.TabPage14.TabIndex = 3
        Me.TabPage14.Text = "TELECOMANDI UTENTE ED ESPANSIONI"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'pnlUser
        '
        Me.pnlUser.BackColor = System.Drawing.Color.White
        Me.pnlUser.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlUser.Controls.Add(Me.Label233)
        Me.pnlUser.Controls.Add(Me.Panel28)
        Me.pnlUser.Controls.Add(Me.gbxUserOption)
        Me.pnlUser.Controls.Add(Me.Label160)
        Me.pnlUser.Controls.Add(Me.txtPwdInstallatore)
        Me.pnlUser.Controls.Add(Me.lblRelease1)
        Me.pnlUser.Controls.Add(Me.chkUser8)
        Me.pnlUser.Controls.Add(Me.btnClearPwdUser)
        Me.pnlUser.Controls.Add(Me.chkNOExp2)
        Me.pnlUser.Controls.Add(Me.Label104)
        Me.pnlUser.Controls.Add(Me.GroupBox18)
        Me.pnlUser.Controls.Add(Me.Panel6)
        Me.pnlUser.Controls.Add(Me.btnClearTelecom)
        Me.pnlUser.Controls.Add(Me.lblName)
        Me.pnlUser.Controls.Add(Me.txtPwdUser)
        Me.pnlUser.Controls.Add(Me.Label167)
        Me.pnlUser.Controls.Add(Me.btnTelecLearn)
        Me.pnlUser.Controls.Add(Me.txtNameUser)
        Me.pnlUser.Controls.Add(Me.GroupBox11)
        Me.pnlUser.Controls.Add(Me.lblNumberUser)
        Me.pnlUser.Controls.Add(Me.cboNbrUser)
        Me.pnlUser.Controls.Add(Me.lblPassword)
        Me.pnlUser.Controls.Add(Me.btnUser)
        Me.pnlUser.Location = New System.Drawing.Point(6, 3)
        Me.pnlUser.Name = "pnlUser"
        Me.pnlUser.Size = New System.Drawing.Size(945, 372)
        Me.pnlUser.TabIndex = 790
        '
        'Label233
        '
        Me.Label233.AutoSize = True
        Me.Label233.BackColor = System.Drawing.Color.Transparent
        Me.Label233.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label233.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label233.Location = New System.Drawing.Point(194, 3)
        Me.Label233.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label233.Name = "Label233"
        Me.Label233.Size = New System.Drawing.Size(253, 18)
        Me.Label233.TabIndex = 897
        Me.Label233.Text = "[Parametri non applicabili a MicroNet]"
        Me.Label233.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel28
        '
        Me.Panel28.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.Panel28.Location = New System.Drawing.Point(13, 290)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(433, 71)
        Me.Panel28.TabIndex = 1
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label160.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label160.Location = New System.Drawing.Point(210, 170)
        Me.Label160.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(136, 16)
        Me.Label160.TabIndex = 893
        Me.Label160.Text = "Password Installatore"
        Me.Label160.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRelease1
        '
        Me.lblRelease1.AutoSize = True
        Me.lblRelease1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRelease1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblRelease1.Location = New System.Drawing.Point(574, 29)
        Me.lblRelease1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRelease1.Name = "lblRelease1"
        Me.lblRelease1.Size = New System.Drawing.Size(219, 15)
        Me.lblRelease1.TabIndex = 886
        Me.lblRelease1.Text = "[Opzione dipendente dalla release FW]"
        Me.lblRelease1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkNOExp2
        '
        Me.chkNOExp2.AutoSize = True
        Me.chkNOExp2.BackColor = System.Drawing.Color.Transparent
        Me.chkNOExp2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNOExp2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkNOExp2.Location = New System.Drawing.Point(464, 30)
        Me.chkNOExp2.Margin = New System.Windows.Forms.Padding(4)
        Me.chkNOExp2.Name = "chkNOExp2"
        Me.chkNOExp2.Size = New System.Drawing.Size(101, 20)
        Me.chkNOExp2.TabIndex = 821
        Me.chkNOExp2.Text = "NESSUNO"
        Me.chkNOExp2.UseVisualStyleBackColor = False
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label104.Location = New System.Drawing.Point(460, 6)
        Me.Label104.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(337, 16)
        Me.Label104.TabIndex = 885
        Me.Label104.Text = "MODULI DI ESPANSIONE SULLA LINEA RS-485"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.lblWarnScan)
        Me.GroupBox18.Controls.Add(Me.Label205)
        Me.GroupBox18.Controls.Add(Me.btnScanKeyb)
        Me.GroupBox18.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox18.Location = New System.Drawing.Point(463, 52)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(472, 160)
        Me.GroupBox18.TabIndex = 884
        Me.GroupBox18.TabStop = False
        '
        'lblWarnScan
        '
        Me.lblWarnScan.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(107, Byte), Integer))
        Me.lblWarnScan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarnScan.ForeColor = System.Drawing.Color.White
        Me.lblWarnScan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblWarnScan.Location = New System.Drawing.Point(8, 14)
        Me.lblWarnScan.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblWarnScan.Name = "lblWarnScan"
        Me.lblWarnScan.Size = New System.Drawing.Size(455, 42)
        Me.lblWarnScan.TabIndex = 808
        Me.lblWarnScan.Text = "ESEGUIRE SEMPRE ALMENO UNA SCANSIONE"
        Me.lblWarnScan.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label205
        '
        Me.Label205.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label205.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label205.Location = New System.Drawing.Point(243, 60)
        Me.Label205.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(218, 89)
        Me.Label205.TabIndex = 815
        Me.Label205.Text = "Se la scheda gestisce moduli di espansione ingressi/uscite  8 + 8, occorre accert" & _
            "arsi che che le schede siano rilevate.  Se non risultano in lista, eseguire o rip" & _
            "etere la scansione."
        Me.Label205.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnScanKeyb
        '
        Me.btnScanKeyb.BackColor = System.Drawing.Color.LightGray
        Me.btnScanKeyb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnScanKeyb.FlatAppearance.BorderColor = System.Drawing.Color.Brown
        Me.btnScanKeyb.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.btnScanKeyb.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkKhaki
        Me.btnScanKeyb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnScanKeyb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScanKeyb.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnScanKeyb.Image = CType(resources.GetObject("btnScanKeyb.Image"), System.Drawing.Image)
        Me.btnScanKeyb.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnScanKeyb.Location = New System.Drawing.Point(8, 74)
        Me.btnScanKeyb.Margin = New System.Windows.Forms.Padding(4)
        Me.btnScanKeyb.Name = "btnScanKeyb"
        Me.btnScanKeyb.Size = New System.Drawing.Size(220, 59)
        Me.btnScanKeyb.TabIndex = 807
        Me.btnScanKeyb.Text = "Scansione Linea RS-485"
        Me.btnScanKeyb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnScanKeyb.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Red
        Me.Panel6.Location = New System.Drawing.Point(4, 160)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(10, 13)
        Me.Panel6.TabIndex = 807
        Me.Panel6.Visible = False
        '
        'btnClearTelecom
        '
        Me.btnClearTelecom.BackColor = System.Drawing.Color.LightGray
        Me.btnClearTelecom.FlatAppearance.BorderColor = System.Drawing.Color.Brown
        Me.btnClearTelecom.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.btnClearTelecom.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkKhaki
        Me.btnClearTelecom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearTelecom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearTelecom.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnClearTelecom.Image = CType(resources.GetObject("btnClearTelecom.Image"), System.Drawing.Image)
        Me.btnClearTelecom.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearTelecom.Location = New System.Drawing.Point(297, nlblOut)
        Me.btnClearTelecom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnClearTelecom.Name = "btnClearTelecom"
        Me.btnClearTelecom.Size = New System.Drawing.Size(149, 54)
        Me.btnClearTelecom.TabIndex = 816
        Me.btnClearTelecom.Text = "Cancella" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Telecomando" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Utente"
        Me.btnClearTelecom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClearTelecom.UseVisualStyleBackColor = False
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label167.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label167.Location = New System.Drawing.Point(2, 6)
        Me.Label167.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(181, 16)
        Me.Label167.TabIndex = 812
        Me.Label167.Text = "TELECOMANDI UTENTE"
        Me.Label167.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.txtExp8)
        Me.GroupBox11.Controls.Add(Me.Label19)
        Me.GroupBox11.Controls.Add(Me.Label158)
        Me.GroupBox11.Controls.Add(Me.Label157)
        Me.GroupBox11.Controls.Add(Me.txtExp7)
        Me.GroupBox11.Controls.Add(Me.Label159)
        Me.GroupBox11.Controls.Add(Me.Label161)
        Me.GroupBox11.Controls.Add(Me.Label156)
        Me.GroupBox11.Controls.Add(Me.txtExp6)
        Me.GroupBox11.Controls.Add(Me.Label164)
        Me.GroupBox11.Controls.Add(Me.Label165)
        Me.GroupBox11.Controls.Add(Me.txtExp1)
        Me.GroupBox11.Controls.Add(Me.txtExp5)
        Me.GroupBox11.Controls.Add(Me.txtExp2)
        Me.GroupBox11.Controls.Add(Me.txtExp3)
        Me.GroupBox11.Controls.Add(Me.txtExp4)
        Me.GroupBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox11.Location = New System.Drawing.Point(463, 222)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(472, 139)
        Me.GroupBox11.TabIndex = 809
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Moduli di Espansione Rilevati"
        '
        'txtExp8
        '
        Me.txtExp8.BackColor = System.Drawing.Color.White
        Me.txtExp8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExp8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtExp8.Location = New System.Drawing.Point(266, 103)
        Me.txtExp8.Margin = New System.Windows.Forms.Padding(4)
        Me.txtExp8.MaxLength = nlblOut
        Me.txtExp8.Name = "txtExp8"
        Me.txtExp8.ReadOnly = True
        Me.txtExp8.Size = New System.Drawing.Size(193, 22)
        Me.txtExp8.TabIndex = 824
        Me.txtExp8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label19.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label19.Location = New System.Drawing.Point(12, 31)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(15, 14)
        Me.Label19.TabIndex = 811
        Me.Label19.Text = "1"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.BackColor = System.Drawing.Color.Transparent
        Me.Label158.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label158.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label158.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label158.Location = New System.Drawing.Point(244, 106)
        Me.Label158.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(15, 14)
        Me.Label158.TabIndex = 825
        Me.Label158.Text = "8"
        Me.Label158.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.BackColor = System.Drawing.Color.Transparent
        Me.Label157.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label157.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label157.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label157.Location = New System.Drawing.Point(12, 81)
        Me.Label157.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(15, 14)
        Me.Label157.TabIndex = 815
        Me.Label157.Text = "3"
        Me.Label157.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExp7
        '
        Me.txtExp7.BackColor = System.Drawing.Color.White
        Me.txtExp7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExp7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtExp7.Location = New System.Drawing.Point(266, 78)
        Me.txtExp7.Margin = New System.Windows.Forms.Padding(4)
        Me.txtExp7.MaxLength = nlblOut
        Me.txtExp7.Name = "txtExp7"
        Me.txtExp7.ReadOnly = True
        Me.txtExp7.Size = New System.Drawing.Size(193, 22)
        Me.txtExp7.TabIndex = 822
        Me.txtExp7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.BackColor = System.Drawing.Color.Transparent
        Me.Label159.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label159.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label159.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label159.Location = New System.Drawing.Point(12, 106)
        Me.Label159.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(15, 14)
        Me.Label159.TabIndex = 817
        Me.Label159.Text = "4"
        Me.Label159.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.BackColor = System.Drawing.Color.Transparent
        Me.Label161.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label161.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label161.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label161.Location = New System.Drawing.Point(244, 81)
        Me.Label161.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(15, 14)
        Me.Label161.TabIndex = 823
        Me.Label161.Text = "7"
        Me.Label161.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.BackColor = System.Drawing.Color.Transparent
        Me.Label156.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label156.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label156.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label156.Location = New System.Drawing.Point(12, 56)
        Me.Label156.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(15, 14)
        Me.Label156.TabIndex = 813
        Me.Label156.Text = "2"
        Me.Label156.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExp6
        '
        Me.txtExp6.BackColor = System.Drawing.Color.White
        Me.txtExp6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExp6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtExp6.Location = New System.Drawing.Point(266, 53)
        Me.txtExp6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtExp6.MaxLength = nlblOut
        Me.txtExp6.Name = "txtExp6"
        Me.txtExp6.ReadOnly = True
        Me.txtExp6.Size = New System.Drawing.Size(193, 22)
        Me.txtExp6.TabIndex = 820
        Me.txtExp6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.BackColor = System.Drawing.Color.Transparent
        Me.Label164.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label164.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label164.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label164.Location = New System.Drawing.Point(244, 31)
        Me.Label164.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(15, 14)
        Me.Label164.TabIndex = 819
        Me.Label164.Text = "5"
        Me.Label164.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.BackColor = System.Drawing.Color.Transparent
        Me.Label165.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label165.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label165.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label165.Location = New System.Drawing.Point(244, 56)
        Me.Label165.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(15, 14)
        Me.Label165.TabIndex = 821
        Me.Label165.Text = "6"
        Me.Label165.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExp1
        '
        Me.txtExp1.BackColor = System.Drawing.Color.White
        Me.txtExp1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExp1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtExp1.Location = New System.Drawing.Point(34, 28)
        Me.txtExp1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtExp1.MaxLength = nlblOut
        Me.txtExp1.Name = "txtExp1"
        Me.txtExp1.ReadOnly = True
        Me.txtExp1.Size = New System.Drawing.Size(193, 22)
        Me.txtExp1.TabIndex = 810
        Me.txtExp1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtExp5
        '
        Me.txtExp5.BackColor = System.Drawing.Color.White
        Me.txtExp5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExp5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtExp5.Location = New System.Drawing.Point(266, 28)
        Me.txtExp5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtExp5.MaxLength = nlblOut
        Me.txtExp5.Name = "txtExp5"
        Me.txtExp5.ReadOnly = True
        Me.txtExp5.Size = New System.Drawing.Size(193, 22)
        Me.txtExp5.TabIndex = 818
        Me.txtExp5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtExp2
        '
        Me.txtExp2.BackColor = System.Drawing.Color.White
        Me.txtExp2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExp2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtExp2.Location = New System.Drawing.Point(34, 53)
        Me.txtExp2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtExp2.MaxLength = nlblOut
        Me.txtExp2.Name = "txtExp2"
        Me.txtExp2.ReadOnly = True
        Me.txtExp2.Size = New System.Drawing.Size(193, 22)
        Me.txtExp2.TabIndex = 812
        Me.txtExp2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtExp3
        '
        Me.txtExp3.BackColor = System.Drawing.Color.White
        Me.txtExp3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExp3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtExp3.Location = New System.Drawing.Point(34, 78)
        Me.txtExp3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtExp3.MaxLength = nlblOut
        Me.txtExp3.Name = "txtExp3"
        Me.txtExp3.ReadOnly = True
        Me.txtExp3.Size = New System.Drawing.Size(193, 22)
        Me.txtExp3.TabIndex = 814
        Me.txtExp3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtExp4
        '
        Me.txtExp4.BackColor = System.Drawing.Color.White
        Me.txtExp4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExp4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtExp4.Location = New System.Drawing.Point(34, 103)
        Me.txtExp4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtExp4.MaxLength = nlblOut
        Me.txtExp4.Name = "txtExp4"
        Me.txtExp4.ReadOnly = True
        Me.txtExp4.Size = New System.Drawing.Size(193, 22)
        Me.txtExp4.TabIndex = 816
        Me.txtExp4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabPage13
        '
        Me.TabPage13.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.TabPage13.Controls.Add(Me.pnlInOut)
        Me.TabPage13.Location = New System.Drawing.Point(4, 34)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(970, 425)
        Me.TabPage13.TabIndex = 15
        Me.TabPage13.Tag = "4"
    End Sub

End Class
