Partial Class formBase
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart13()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formBase))
        Me.lblInput5.Size = New System.Drawing.Size(164, 18)
        Me.lblInput5.TabIndex = 876
        Me.lblInput5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label195.AutoSize = True
        Me.Label195.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label195.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label195.Location = New System.Drawing.Point(221, 29)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(15, 14)
        Me.Label195.TabIndex = 875
        Me.Label195.Text = "5"
        Me.Label195.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblInput4.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblInput4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInput4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblInput4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInput4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lblInput4.Location = New System.Drawing.Point(34, 91)
        Me.lblInput4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInput4.Name = "lblInput4"
        Me.lblInput4.Size = New System.Drawing.Size(164, 18)
        Me.lblInput4.TabIndex = 874
        Me.lblInput4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label187.AutoSize = True
        Me.Label187.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label187.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label187.Location = New System.Drawing.Point(5, 92)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(15, 14)
        Me.Label187.TabIndex = 873
        Me.Label187.Text = "4"
        Me.Label187.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblInput3.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblInput3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInput3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblInput3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInput3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lblInput3.Location = New System.Drawing.Point(34, 70)
        Me.lblInput3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInput3.Name = "lblInput3"
        Me.lblInput3.Size = New System.Drawing.Size(164, 18)
        Me.lblInput3.TabIndex = 872
        Me.lblInput3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label184.AutoSize = True
        Me.Label184.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label184.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label184.Location = New System.Drawing.Point(5, 71)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(15, 14)
        Me.Label184.TabIndex = 871
        Me.Label184.Text = "3"
        Me.Label184.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblInput2.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblInput2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInput2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblInput2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInput2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lblInput2.Location = New System.Drawing.Point(34, 49)
        Me.lblInput2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInput2.Name = "lblInput2"
        Me.lblInput2.Size = New System.Drawing.Size(164, 18)
        Me.lblInput2.TabIndex = 870
        Me.lblInput2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label181.AutoSize = True
        Me.Label181.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label181.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label181.Location = New System.Drawing.Point(5, 50)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(15, 14)
        Me.Label181.TabIndex = 869
        Me.Label181.Text = "2"
        Me.Label181.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblInput1.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblInput1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInput1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblInput1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInput1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lblInput1.Location = New System.Drawing.Point(34, 28)
        Me.lblInput1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInput1.Name = "lblInput1"
        Me.lblInput1.Size = New System.Drawing.Size(164, 18)
        Me.lblInput1.TabIndex = 868
        Me.lblInput1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label178.AutoSize = True
        Me.Label178.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label178.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label178.Location = New System.Drawing.Point(5, 29)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(15, 14)
        Me.Label178.TabIndex = 831
        Me.Label178.Text = "1"
        Me.Label178.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label2.Location = New System.Drawing.Point(5, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 18)
        Me.Label2.TabIndex = 830
        Me.Label2.Text = "STATO INGRESSI"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Panel24.Controls.Add(Me.Label171)
        Me.Panel24.Controls.Add(Me.Label32)
        Me.Panel24.Controls.Add(Me.Panel15)
        Me.Panel24.Controls.Add(Me.chkUser1)
        Me.Panel24.Controls.Add(Me.chkUser9)
        Me.Panel24.Location = New System.Drawing.Point(456, 21)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(497, 164)
        Me.Panel24.TabIndex = 814
        Me.Label171.AutoSize = True
        Me.Label171.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label171.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label171.Location = New System.Drawing.Point(14, 4)
        Me.Label171.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(162, 13)
        Me.Label171.TabIndex = 813
        Me.Label171.Text = "VECCHIA TASTIERA BRARETEC"
        Me.Label171.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Panel15.BackColor = System.Drawing.Color.LightGray
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel15.Controls.Add(Me.chkNoAudio4)
        Me.Panel15.Controls.Add(Me.chkNoAudio3)
        Me.Panel15.Controls.Add(Me.chkNoAudio2)
        Me.Panel15.Controls.Add(Me.chkNoAudio1)
        Me.Panel15.Controls.Add(Me.chkSpeedInsert)
        Me.Panel15.Controls.Add(Me.PictureBox1)
        Me.Panel15.Location = New System.Drawing.Point(87, 66)
        Me.Panel15.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(366, 139)
        Me.Panel15.TabIndex = 565
        Me.chkNoAudio4.AutoSize = True
        Me.chkNoAudio4.BackColor = System.Drawing.Color.LightGray
        Me.chkNoAudio4.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNoAudio4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkNoAudio4.Location = New System.Drawing.Point(139, 107)
        Me.chkNoAudio4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkNoAudio4.Name = "chkNoAudio4"
        Me.chkNoAudio4.Size = New System.Drawing.Size(164, 17)
        Me.chkNoAudio4.TabIndex = 545
        Me.chkNoAudio4.Text = "Audio Tastiera 4 Escluso"
        Me.chkNoAudio4.UseVisualStyleBackColor = False
        Me.chkNoAudio3.AutoSize = True
        Me.chkNoAudio3.BackColor = System.Drawing.Color.LightGray
        Me.chkNoAudio3.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNoAudio3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkNoAudio3.Location = New System.Drawing.Point(139, 82)
        Me.chkNoAudio3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkNoAudio3.Name = "chkNoAudio3"
        Me.chkNoAudio3.Size = New System.Drawing.Size(164, 17)
        Me.chkNoAudio3.TabIndex = 544
        Me.chkNoAudio3.Text = "Audio Tastiera 3 Escluso"
        Me.chkNoAudio3.UseVisualStyleBackColor = False
        Me.chkNoAudio2.AutoSize = True
        Me.chkNoAudio2.BackColor = System.Drawing.Color.LightGray
        Me.chkNoAudio2.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNoAudio2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkNoAudio2.Location = New System.Drawing.Point(139, 57)
        Me.chkNoAudio2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkNoAudio2.Name = "chkNoAudio2"
        Me.chkNoAudio2.Size = New System.Drawing.Size(164, 17)
        Me.chkNoAudio2.TabIndex = 543
        Me.chkNoAudio2.Text = "Audio Tastiera 2 Escluso"
        Me.chkNoAudio2.UseVisualStyleBackColor = False
        Me.chkNoAudio1.AutoSize = True
        Me.chkNoAudio1.BackColor = System.Drawing.Color.LightGray
        Me.chkNoAudio1.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNoAudio1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkNoAudio1.Location = New System.Drawing.Point(139, nlblOut)
        Me.chkNoAudio1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkNoAudio1.Name = "chkNoAudio1"
        Me.chkNoAudio1.Size = New System.Drawing.Size(164, 17)
        Me.chkNoAudio1.TabIndex = 542
        Me.chkNoAudio1.Text = "Audio Tastiera 1 Escluso"
        Me.chkNoAudio1.UseVisualStyleBackColor = False
        Me.chkSpeedInsert.AutoSize = True
        Me.chkSpeedInsert.BackColor = System.Drawing.Color.LightGray
        Me.chkSpeedInsert.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSpeedInsert.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkSpeedInsert.Location = New System.Drawing.Point(139, 8)
        Me.chkSpeedInsert.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkSpeedInsert.Name = "chkSpeedInsert"
        Me.chkSpeedInsert.Size = New System.Drawing.Size(157, 17)
        Me.chkSpeedInsert.TabIndex = 7
        Me.chkSpeedInsert.Text = "INSERIMENTO VELOCE"
        Me.chkSpeedInsert.UseVisualStyleBackColor = False
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(7, 6)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(120, 118)
        Me.PictureBox1.TabIndex = 545
        Me.PictureBox1.TabStop = False
        Me.TabPage15.Controls.Add(Me.pnlDiag)
        Me.TabPage15.Location = New System.Drawing.Point(4, 34)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Size = New System.Drawing.Size(970, 425)
        Me.TabPage15.TabIndex = 16
        Me.TabPage15.Text = "Test-Base"
        Me.TabPage15.UseVisualStyleBackColor = True
        Me.pnlDiag.Controls.Add(Me.Label243)
        Me.pnlDiag.Controls.Add(Me.Label83)
        Me.pnlDiag.Controls.Add(Me.Panel21)
        Me.pnlDiag.Controls.Add(Me.pnlDIn)
        Me.pnlDiag.Controls.Add(Me.pnlDOut)
        Me.pnlDiag.Controls.Add(Me.GroupBox31)
        Me.pnlDiag.Controls.Add(Me.btnDIAG)
        Me.pnlDiag.Controls.Add(Me.Panel25)
        Me.pnlDiag.Controls.Add(Me.btnApriTutte)
        Me.pnlDiag.Controls.Add(Me.btnSetOutPari)
        Me.pnlDiag.Controls.Add(Me.btnSetOutDispari)
        Me.pnlDiag.Controls.Add(Me.btnAttRelay)
        Me.pnlDiag.Controls.Add(Me.btnDisRelay)
        Me.pnlDiag.Controls.Add(Me.lblCommunication)
        Me.pnlDiag.Location = New System.Drawing.Point(5, 3)
        Me.pnlDiag.Name = "pnlDiag"
        Me.pnlDiag.Size = New System.Drawing.Size(955, 414)
        Me.pnlDiag.TabIndex = 0
        Me.Label243.AutoSize = True
        Me.Label243.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label243.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label243.Location = New System.Drawing.Point(172, 330)
        Me.Label243.Name = "Label243"
        Me.Label243.Size = New System.Drawing.Size(102, 16)
        Me.Label243.TabIndex = 879
        Me.Label243.Text = "Sirena e Relay"
        Me.Label243.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label83.Location = New System.Drawing.Point(8, 52)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(188, 30)
        Me.Label83.TabIndex = 878
        Me.Label83.Text = "Al primo aggancio creare una" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "variazione di aggiornamento stati"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Panel21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel21.Controls.Add(Me.Label55)
        Me.Panel21.Controls.Add(Me.Label56)
        Me.Panel21.Controls.Add(Me.Label48)
        Me.Panel21.Controls.Add(Me.lblTC)
        Me.Panel21.Controls.Add(Me.lblTA)
        Me.Panel21.Controls.Add(Me.lblTB)
        Me.Panel21.Location = New System.Drawing.Point(9, 88)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(200, 73)
        Me.Panel21.TabIndex = 1
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label55.Location = New System.Drawing.Point(20, 51)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(75, 15)
        Me.Label55.TabIndex = 832
        Me.Label55.Text = "Area inserita"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label56.BackColor = System.Drawing.Color.Red
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label56.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.White
        Me.Label56.Location = New System.Drawing.Point(4, 52)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(15, 14)
        Me.Label56.TabIndex = 831
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label48.Location = New System.Drawing.Point(3, 2)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(123, 16)
        Me.Label48.TabIndex = 830
        Me.Label48.Text = "STATO IMPIANTO"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTC.BackColor = System.Drawing.Color.Gray
        Me.lblTC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lblTC.Location = New System.Drawing.Point(138, 21)
        Me.lblTC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTC.Name = "lblTC"
        Me.lblTC.Size = New System.Drawing.Size(30, 28)
        Me.lblTC.TabIndex = 687
        Me.lblTC.Text = "C"
        Me.lblTC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTA.BackColor = System.Drawing.Color.Gray
        Me.lblTA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTA.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lblTA.Location = New System.Drawing.Point(30, 21)
        Me.lblTA.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTA.Name = "lblTA"
        Me.lblTA.Size = New System.Drawing.Size(30, 28)
        Me.lblTA.TabIndex = 685
        Me.lblTA.Text = "A"
        Me.lblTA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTB.BackColor = System.Drawing.Color.Gray
        Me.lblTB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTB.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lblTB.Location = New System.Drawing.Point(84, 21)
        Me.lblTB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTB.Name = "lblTB"
        Me.lblTB.Size = New System.Drawing.Size(30, 28)
        Me.lblTB.TabIndex = 686
        Me.lblTB.Text = "B"
        Me.lblTB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlDIn.Location = New System.Drawing.Point(9, 168)
        Me.pnlDIn.Name = "pnlDIn"
        Me.pnlDIn.Size = New System.Drawing.Size(430, 150)
        Me.pnlDIn.TabIndex = 873
        Me.pnlDIn.Visible = False
        Me.pnlDOut.Location = New System.Drawing.Point(448, 168)
        Me.pnlDOut.Name = "pnlDOut"
        Me.pnlDOut.Size = New System.Drawing.Size(497, 150)
        Me.pnlDOut.TabIndex = 874
        Me.pnlDOut.Visible = False
        Me.GroupBox31.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(107, Byte), Integer))
        Me.GroupBox31.Controls.Add(Me.Button17)
        Me.GroupBox31.Controls.Add(Me.Button16)
        Me.GroupBox31.Controls.Add(Me.Label109)
        Me.GroupBox31.Controls.Add(Me.txtBattTest)
        Me.GroupBox31.Controls.Add(Me.txtBattScar)
        Me.GroupBox31.Controls.Add(Me.Label108)
        Me.GroupBox31.Controls.Add(Me.txtDutyRicar)
        Me.GroupBox31.Controls.Add(Me.Label78)
        Me.GroupBox31.Controls.Add(Me.Label67)
        Me.GroupBox31.Controls.Add(Me.txtBattDead)
        Me.GroupBox31.ForeColor = System.Drawing.Color.White
        Me.GroupBox31.Location = New System.Drawing.Point(280, 332)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(654, 69)
        Me.GroupBox31.TabIndex = 806
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "Parametri fissi"
        Me.Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.ForeColor = System.Drawing.Color.Black
        Me.Button17.Location = New System.Drawing.Point(6, 16)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(111, 24)
        Me.Button17.TabIndex = 830
        Me.Button17.TabStop = False
        Me.Button17.Text = "Standard"
        Me.Button17.UseVisualStyleBackColor = True
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.ForeColor = System.Drawing.Color.Red
        Me.Button16.Location = New System.Drawing.Point(6, 41)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(111, 24)
        Me.Button16.TabIndex = 829
        Me.Button16.TabStop = False
        Me.Button16.Text = "New Micronet"
        Me.Button16.UseVisualStyleBackColor = True
        Me.Label109.AutoSize = True
        Me.Label109.BackColor = System.Drawing.Color.Transparent
        Me.Label109.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label109.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.ForeColor = System.Drawing.Color.White
        Me.Label109.Location = New System.Drawing.Point(453, 42)
        Me.Label109.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(148, 13)
        Me.Label109.TabIndex = 823
        Me.Label109.Text = "Test Batt. ogni [s]  [120]"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtBattScar.Location = New System.Drawing.Point(398, 21)
        Me.txtBattScar.Name = "txtBattScar"
        Me.txtBattScar.Size = New System.Drawing.Size(40, 22)
        Me.txtBattScar.TabIndex = 816
        Me.txtBattScar.Text = "110"
        Me.Label108.AutoSize = True
        Me.Label108.BackColor = System.Drawing.Color.Transparent
        Me.Label108.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label108.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.ForeColor = System.Drawing.Color.White
        Me.Label108.Location = New System.Drawing.Point(453, 25)
        Me.Label108.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(147, 13)
        Me.Label108.TabIndex = 821
        Me.Label108.Text = "Duty Cycle Ricarica [10]"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtDutyRicar.Location = New System.Drawing.Point(604, 21)
        Me.txtDutyRicar.MaxLength = 3
        Me.txtDutyRicar.Name = "txtDutyRicar"
        Me.txtDutyRicar.Size = New System.Drawing.Size(39, 22)
        Me.txtDutyRicar.TabIndex = 820
        Me.txtDutyRicar.Text = "10"
        Me.Label78.AutoSize = True
        Me.Label78.BackColor = System.Drawing.Color.Transparent
        Me.Label78.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label78.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.White
        Me.Label78.Location = New System.Drawing.Point(119, 42)
        Me.Label78.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(261, 13)
        Me.Label78.TabIndex = 819
        Me.Label78.Text = "Soglia Batt. Morta [104 o 112 new micronet]"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label67.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.White
        Me.Label67.Location = New System.Drawing.Point(119, 25)
        Me.Label67.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(279, 13)
        Me.Label67.TabIndex = 817
        Me.Label67.Text = "Soglia Batt. Scarica [110  o 116 new micronet] "
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtBattDead.Location = New System.Drawing.Point(398, 40)
        Me.txtBattDead.Name = "txtBattDead"
        Me.txtBattDead.Size = New System.Drawing.Size(40, 22)
        Me.txtBattDead.TabIndex = 818
        Me.txtBattDead.Text = "104"
        Me.Panel25.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.Panel25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel25.Controls.Add(Me.Panel29)
        Me.Panel25.Controls.Add(Me.Label247)
        Me.Panel25.Controls.Add(Me.lblC0)
        Me.Panel25.Controls.Add(Me.lblL)
        Me.Panel25.Controls.Add(Me.lbl220F)
        Me.Panel25.Controls.Add(Me.lbl220)
        Me.Panel25.Controls.Add(Me.lblBC)
        Me.Panel25.Controls.Add(Me.lblTp)
        Me.Panel25.Controls.Add(Me.Label249)
        Me.Panel25.Controls.Add(Me.lblCampo)
        Me.Panel25.Controls.Add(Me.lbl220FN)
        Me.Panel25.Controls.Add(Me.lblTMPA)
        Me.Panel25.Controls.Add(Me.lbl220FY)
        Me.Panel25.Controls.Add(Me.lblLANN)
        Me.Panel25.Controls.Add(Me.lblMODD)
        Me.Panel25.Controls.Add(Me.lblMODR)
        Me.Panel25.Controls.Add(Me.lblBattN)
        Me.Panel25.Controls.Add(Me.lbl220N)
        Me.Panel25.Controls.Add(Me.lblLANY)
        Me.Panel25.Controls.Add(Me.lblTMPC)
        Me.Panel25.Controls.Add(Me.lblBattY)
        Me.Panel25.Controls.Add(Me.lbl220Y)
        Me.Panel25.Controls.Add(Me.Label264)
        Me.Panel25.Location = New System.Drawing.Point(217, 4)
        Me.Panel25.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(728, 157)
        Me.Panel25.TabIndex = 870
        Me.Panel29.Controls.Add(Me.lblJ)
        Me.Panel29.Controls.Add(Me.lblJMMN)
        Me.Panel29.Controls.Add(Me.lblSOSN)
        Me.Panel29.Controls.Add(Me.lblSOSY)
        Me.Panel29.Controls.Add(Me.lblJMMY)
        Me.Panel29.Controls.Add(Me.lblS)
        Me.Panel29.Location = New System.Drawing.Point(533, 18)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(182, 130)
        Me.Panel29.TabIndex = 892
        Me.lblJMMN.AutoSize = True
        Me.lblJMMN.ForeColor = System.Drawing.Color.Black
        Me.lblJMMN.Location = New System.Drawing.Point(11, 67)
        Me.lblJMMN.Name = "lblJMMN"
        Me.lblJMMN.Size = New System.Drawing.Size(65, 16)
        Me.lblJMMN.TabIndex = 825
        Me.lblJMMN.Text = "JAMMER"
        Me.lblSOSN.AutoSize = True
        Me.lblSOSN.ForeColor = System.Drawing.Color.Black
        Me.lblSOSN.Location = New System.Drawing.Point(10, 1)
        Me.lblSOSN.Name = "lblSOSN"
        Me.lblSOSN.Size = New System.Drawing.Size(58, 16)
        Me.lblSOSN.TabIndex = 822
        Me.lblSOSN.Text = "PANICO"
        Me.lblSOSY.AutoSize = True
        Me.lblSOSY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSOSY.ForeColor = System.Drawing.Color.Red
        Me.lblSOSY.Location = New System.Drawing.Point(69, 27)
        Me.lblSOSY.Name = "lblSOSY"
        Me.lblSOSY.Size = New System.Drawing.Size(43, 15)
        Me.lblSOSY.TabIndex = 828
        Me.lblSOSY.Text = "SOS!!"
        Me.lblSOSY.Visible = False
        Me.lblJMMY.AutoSize = True
        Me.lblJMMY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJMMY.ForeColor = System.Drawing.Color.Red
        Me.lblJMMY.Location = New System.Drawing.Point(70, 92)
        Me.lblJMMY.Name = "lblJMMY"
        Me.lblJMMY.Size = New System.Drawing.Size(65, 30)
        Me.lblJMMY.TabIndex = 874
        Me.lblJMMY.Text = "JAMMER" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DETECT!"
        Me.lblJMMY.Visible = False
        Me.Label247.BackColor = System.Drawing.Color.YellowGreen
        Me.Label247.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label247.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label247.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label247.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label247.Location = New System.Drawing.Point(284, 3)
        Me.Label247.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label247.Name = "Label247"
        Me.Label247.Size = New System.Drawing.Size(15, 14)
        Me.Label247.TabIndex = 875
        Me.Label247.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label249.AutoSize = True
        Me.Label249.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label249.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label249.Location = New System.Drawing.Point(301, 1)
        Me.Label249.Name = "Label249"
        Me.Label249.Size = New System.Drawing.Size(61, 15)
        Me.Label249.TabIndex = 877
        Me.Label249.Text = "Normalità"
        Me.Label249.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCampo.AutoSize = True
        Me.lblCampo.ForeColor = System.Drawing.Color.Black
        Me.lblCampo.Location = New System.Drawing.Point(415, 132)
        Me.lblCampo.Name = "lblCampo"
        Me.lblCampo.Size = New System.Drawing.Size(62, 16)
        Me.lblCampo.TabIndex = 876
        Me.lblCampo.Text = "Campo ?"
        Me.lblCampo.Visible = False
        Me.lbl220FN.AutoSize = True
        Me.lbl220FN.ForeColor = System.Drawing.Color.Black
        Me.lbl220FN.Location = New System.Drawing.Point(3, 84)
        Me.lbl220FN.Name = "lbl220FN"
        Me.lbl220FN.Size = New System.Drawing.Size(88, 16)
        Me.lbl220FN.TabIndex = 875
        Me.lbl220FN.Text = "FILTRO 220V"
        Me.lblTMPA.AutoSize = True
        Me.lblTMPA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTMPA.ForeColor = System.Drawing.Color.Red
        Me.lblTMPA.Location = New System.Drawing.Point(245, 116)
        Me.lblTMPA.Name = "lblTMPA"
        Me.lblTMPA.Size = New System.Drawing.Size(61, 15)
        Me.lblTMPA.TabIndex = 872
        Me.lblTMPA.Text = "APERTO"
        Me.lblTMPA.Visible = False
        Me.lbl220FY.AutoSize = True
        Me.lbl220FY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl220FY.ForeColor = System.Drawing.Color.Tomato
        Me.lbl220FY.Location = New System.Drawing.Point(60, 109)
        Me.lbl220FY.Name = "lbl220FY"
        Me.lbl220FY.Size = New System.Drawing.Size(113, 30)
        Me.lbl220FY.TabIndex = 872
        Me.lbl220FY.Text = "FILTRAGGIO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "RETE IN CORSO"
        Me.lbl220FY.Visible = False
        Me.lblLANN.AutoSize = True
        Me.lblLANN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLANN.ForeColor = System.Drawing.Color.Red
        Me.lblLANN.Location = New System.Drawing.Point(416, 40)
        Me.lblLANN.Name = "lblLANN"
        Me.lblLANN.Size = New System.Drawing.Size(75, 30)
        Me.lblLANN.TabIndex = 829
        Me.lblLANN.Text = "ANOMALIA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CAVO LAN"
        Me.lblLANN.Visible = False
        Me.lblMODD.AutoSize = True
        Me.lblMODD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMODD.ForeColor = System.Drawing.Color.Red
        Me.lblMODD.Location = New System.Drawing.Point(415, 113)
        Me.lblMODD.Name = "lblMODD"
        Me.lblMODD.Size = New System.Drawing.Size(112, 15)
        Me.lblMODD.TabIndex = 873
        Me.lblMODD.Text = "DEREGISTRATO"
        Me.lblMODD.Visible = False
        Me.lblMODR.AutoSize = True
        Me.lblMODR.ForeColor = System.Drawing.Color.Black
        Me.lblMODR.Location = New System.Drawing.Point(357, 84)
        Me.lblMODR.Name = "lblMODR"
        Me.lblMODR.Size = New System.Drawing.Size(59, 16)
        Me.lblMODR.TabIndex = 823
        Me.lblMODR.Text = "MODEM"
        Me.lblBattN.AutoSize = True
        Me.lblBattN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBattN.ForeColor = System.Drawing.Color.Red
        Me.lblBattN.Location = New System.Drawing.Point(245, 44)
        Me.lblBattN.Name = "lblBattN"
        Me.lblBattN.Size = New System.Drawing.Size(nLabelZone, 15)
        Me.lblBattN.TabIndex = 827
        Me.lblBattN.Text = "SCARICA"
        Me.lblBattN.Visible = False
        Me.lbl220N.AutoSize = True
        Me.lbl220N.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl220N.ForeColor = System.Drawing.Color.Red
        Me.lbl220N.Location = New System.Drawing.Point(60, 40)
        Me.lbl220N.Name = "lbl220N"
        Me.lbl220N.Size = New System.Drawing.Size(54, 30)
        Me.lbl220N.TabIndex = 826
        Me.lbl220N.Text = "MANCA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "RETE"
        Me.lbl220N.Visible = False
        Me.lblLANY.AutoSize = True
        Me.lblLANY.ForeColor = System.Drawing.Color.Black
        Me.lblLANY.Location = New System.Drawing.Point(357, 18)
        Me.lblLANY.Name = "lblLANY"
        Me.lblLANY.Size = New System.Drawing.Size(34, 16)
        Me.lblLANY.TabIndex = 824
        Me.lblLANY.Text = "LAN"
        Me.lblTMPC.AutoSize = True
        Me.lblTMPC.ForeColor = System.Drawing.Color.Black
        Me.lblTMPC.Location = New System.Drawing.Point(186, 84)
        Me.lblTMPC.Name = "lblTMPC"
        Me.lblTMPC.Size = New System.Drawing.Size(65, 16)
        Me.lblTMPC.TabIndex = 820
        Me.lblTMPC.Text = "TAMPER"
        Me.lblBattY.AutoSize = True
        Me.lblBattY.ForeColor = System.Drawing.Color.Black
        Me.lblBattY.Location = New System.Drawing.Point(188, 18)
        Me.lblBattY.Name = "lblBattY"
        Me.lblBattY.Size = New System.Drawing.Size(75, 16)
        Me.lblBattY.TabIndex = 818
        Me.lblBattY.Text = "BATTERIA"
        Me.lbl220Y.AutoSize = True
        Me.lbl220Y.ForeColor = System.Drawing.Color.Black
        Me.lbl220Y.Location = New System.Drawing.Point(3, 18)
        Me.lbl220Y.Name = "lbl220Y"
        Me.lbl220Y.Size = New System.Drawing.Size(38, 16)
        Me.lbl220Y.TabIndex = 814
        Me.lbl220Y.Text = "220V"
        Me.Label264.AutoSize = True
        Me.Label264.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label264.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label264.Location = New System.Drawing.Point(3, 2)
        Me.Label264.Name = "Label264"
        Me.Label264.Size = New System.Drawing.Size(175, 16)
        Me.Label264.TabIndex = 687
        Me.Label264.Text = "DIAGNOSTICA GENERALE"
        Me.Label264.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnApriTutte.Location = New System.Drawing.Point(17, 332)
        Me.btnApriTutte.Name = "btnApriTutte"
        Me.btnApriTutte.Size = New System.Drawing.Size(149, 21)
        Me.btnApriTutte.TabIndex = 823
        Me.btnApriTutte.TabStop = False
        Me.btnApriTutte.Text = "Apri Tutte le Uscite"
        Me.btnApriTutte.UseVisualStyleBackColor = True
        Me.btnSetOutDispari.Location = New System.Drawing.Point(17, 378)
        Me.btnSetOutDispari.Name = "btnSetOutDispari"
        Me.btnSetOutDispari.Size = New System.Drawing.Size(149, 21)
        Me.btnSetOutDispari.TabIndex = 822
        Me.btnSetOutDispari.TabStop = False
        Me.btnSetOutDispari.Text = "Chiudi Uscite Dispari"
        Me.btnSetOutDispari.UseVisualStyleBackColor = True
        Me.btnAttRelay.Location = New System.Drawing.Point(173, 349)
        Me.btnAttRelay.Name = "btnAttRelay"
        Me.btnAttRelay.Size = New System.Drawing.Size(101, 24)
        Me.btnAttRelay.TabIndex = 828
        Me.btnAttRelay.TabStop = False
        Me.btnAttRelay.Text = "Attiva"
        Me.btnAttRelay.UseVisualStyleBackColor = True
        Me.btnDisRelay.Location = New System.Drawing.Point(172, 375)
        Me.btnDisRelay.Name = "btnDisRelay"
        Me.btnDisRelay.Size = New System.Drawing.Size(102, 24)
        Me.btnDisRelay.TabIndex = 829
        Me.btnDisRelay.TabStop = False
        Me.btnDisRelay.Text = "Disattiva"
        Me.btnDisRelay.UseVisualStyleBackColor = True
        Me.lblCommunication.BackColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.lblCommunication.Location = New System.Drawing.Point(9, 328)
        Me.lblCommunication.Name = "lblCommunication"
        Me.lblCommunication.Size = New System.Drawing.Size(936, 76)
        Me.lblCommunication.TabIndex = 813
        Me.btnDefaultIngressi.BackColor = System.Drawing.Color.White
        Me.btnDefaultIngressi.FlatAppearance.BorderColor = System.Drawing.Color.Brown
        Me.btnDefaultIngressi.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnDefaultIngressi.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDefaultIngressi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDefaultIngressi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDefaultIngressi.ForeColor = System.Drawing.Color.Black
        Me.btnDefaultIngressi.Image = CType(resources.GetObject("btnDefaultIngressi.Image"), System.Drawing.Image)
        Me.btnDefaultIngressi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDefaultIngressi.Location = New System.Drawing.Point(20, 232)
        Me.btnDefaultIngressi.Name = "btnDefaultIngressi"
        Me.btnDefaultIngressi.Size = New System.Drawing.Size(88, 56)
        Me.btnDefaultIngressi.TabIndex = 890
        Me.btnDefaultIngressi.TabStop = False
        Me.btnDefaultIngressi.Text = "Set" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Default"
        Me.btnDefaultIngressi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDefaultIngressi.UseVisualStyleBackColor = False
        Me.Panel20.BackColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Panel20.Controls.Add(Me.lblTamperAperto)
        Me.Panel20.Location = New System.Drawing.Point(374, 331)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(221, nLabelZone)
        Me.Panel20.TabIndex = 812
        Me.lblTamperAperto.BackColor = System.Drawing.Color.Transparent
        Me.lblTamperAperto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTamperAperto.ForeColor = System.Drawing.Color.White
        Me.lblTamperAperto.Location = New System.Drawing.Point(6, 6)
        Me.lblTamperAperto.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTamperAperto.Name = "lblTamperAperto"
        Me.lblTamperAperto.Size = New System.Drawing.Size(212, 56)
        Me.lblTamperAperto.TabIndex = 807
        Me.lblTamperAperto.Text = "IL TAMPER E' IMPOSTATO CON LO STATO DI NORMALMENTE APERTO!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Verificare se la scelta è corretta."
        Me.lblTamperAperto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTamperAperto.Visible = False
        Me.gbTastiera.Controls.Add(Me.chkUser4)
        Me.gbTastiera.Controls.Add(Me.chkUser3)
        Me.gbTastiera.Controls.Add(Me.chkUser2)
        Me.gbTastiera.Enabled = False
        Me.gbTastiera.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbTastiera.Location = New System.Drawing.Point(161, 201)
        Me.gbTastiera.Name = "gbTastiera"
        Me.gbTastiera.Size = New System.Drawing.Size(162, 87)
        Me.gbTastiera.TabIndex = 892
        Me.gbTastiera.TabStop = False
        Me.gbTastiera.Text = "Opzioni Panico da Tastiera"
        Me.Label208.AutoSize = True
        Me.Label208.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label208.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label208.Location = New System.Drawing.Point(9, 301)
        Me.Label208.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(43, 15)
        Me.Label208.TabIndex = 816
        Me.Label208.Text = "Utente"
        Me.Label208.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkDeregModem.AutoSize = True
        Me.chkDeregModem.BackColor = System.Drawing.Color.Transparent
        Me.chkDeregModem.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDeregModem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.chkDeregModem.Location = New System.Drawing.Point(12, 376)
        Me.chkDeregModem.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDeregModem.Name = "chkDeregModem"
        Me.chkDeregModem.Size = New System.Drawing.Size(54, 17)
        Me.chkDeregModem.TabIndex = 812
        Me.chkDeregModem.Text = "Drg1"
        Me.chkDeregModem.UseVisualStyleBackColor = False
        Me.chkDeregModem.Visible = False
        Me.gpbxGsm.Controls.Add(Me.Label36)
        Me.gpbxGsm.Controls.Add(Me.Label37)
        Me.gpbxGsm.Controls.Add(Me.Label38)
        Me.gpbxGsm.Controls.Add(Me.Label40)
        Me.gpbxGsm.Controls.Add(Me.txtWaitGsmResponse)
        Me.gpbxGsm.Controls.Add(Me.txtNoGsmData)
        Me.gpbxGsm.Controls.Add(Me.txtWaitToRetry)
        Me.gpbxGsm.Controls.Add(Me.txtMaxGsmData)
        Me.gpbxGsm.Controls.Add(Me.txtSopGsm)
        Me.gpbxGsm.Controls.Add(Me.Label33)
        Me.gpbxGsm.Enabled = False
        Me.gpbxGsm.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpbxGsm.ForeColor = System.Drawing.Color.MediumBlue
        Me.gpbxGsm.Location = New System.Drawing.Point(12, 431)
        Me.gpbxGsm.Name = "gpbxGsm"
        Me.gpbxGsm.Size = New System.Drawing.Size(356, 128)
        Me.gpbxGsm.TabIndex = 805
        Me.gpbxGsm.TabStop = False
        Me.gpbxGsm.Text = "Opzioni per le trasmissione in modalità <GSM-Dati> "
        Me.TextBox2.Location = New System.Drawing.Point(268, 331)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(100, 20)
        Me.TextBox2.TabIndex = 882
        Me.TextBox2.Text = "20000"
        Me.txtTipoModem.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoModem.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtTipoModem.Location = New System.Drawing.Point(182, 403)
        Me.txtTipoModem.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTipoModem.MaxLength = 24
        Me.txtTipoModem.Name = "txtTipoModem"
        Me.txtTipoModem.ReadOnly = True
        Me.txtTipoModem.Size = New System.Drawing.Size(163, 22)
        Me.txtTipoModem.TabIndex = 815
        Me.txtTipoModem.Text = "SIM800F"
        Me.txtTipoModem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label207.AutoSize = True
        Me.Label207.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label207.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label207.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label207.Location = New System.Drawing.Point(9, 405)
        Me.Label207.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(159, 13)
        Me.Label207.TabIndex = 813
        Me.Label207.Text = "TIPO DI MODEM A BORDO"
        Me.Label207.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkStopTx.AutoSize = True
        Me.chkStopTx.BackColor = System.Drawing.Color.Transparent
        Me.chkStopTx.Enabled = False
        Me.chkStopTx.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStopTx.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.chkStopTx.Location = New System.Drawing.Point(268, 303)
        Me.chkStopTx.Margin = New System.Windows.Forms.Padding(4)
        Me.chkStopTx.Name = "chkStopTx"
        Me.chkStopTx.Size = New System.Drawing.Size(137, 17)
        Me.chkStopTx.TabIndex = 114
        Me.chkStopTx.Text = "Blocca Trasmissioni"
        Me.chkStopTx.UseVisualStyleBackColor = False
        Me.chkTest.AutoSize = True
        Me.chkTest.BackColor = System.Drawing.Color.Transparent
        Me.chkTest.Enabled = False
        Me.chkTest.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTest.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.chkTest.Location = New System.Drawing.Point(222, 10)
        Me.chkTest.Margin = New System.Windows.Forms.Padding(4)
        Me.chkTest.Name = "chkTest"
        Me.chkTest.Size = New System.Drawing.Size(84, 17)
        Me.chkTest.TabIndex = 112
        Me.chkTest.Text = "Forza Test"
        Me.chkTest.UseVisualStyleBackColor = False
        Me.chkTest.Visible = False
        Me.dg.BackColor = System.Drawing.Color.MintCream
        Me.dg.Controls.Add(Me.txtTimeMute)
        Me.dg.Controls.Add(Me.lblTak5)
        Me.dg.Controls.Add(Me.GroupBox3)
        Me.dg.Controls.Add(Me.Panel20)
        Me.dg.Controls.Add(Me.Label47)
        Me.dg.Controls.Add(Me.btnDefaultIngressi)
        Me.dg.Controls.Add(Me.gbTastiera)
        Me.dg.Controls.Add(Me.txtUt)
        Me.dg.Controls.Add(Me.Label208)
        Me.dg.Controls.Add(Me.Label51)
        Me.dg.Controls.Add(Me.gpbxGsm)
        Me.dg.Controls.Add(Me.lblTak4)
        Me.dg.Controls.Add(Me.btnPause)
        Me.dg.Controls.Add(Me.Label46)
        Me.dg.Controls.Add(Me.txtPassword)
        Me.dg.Controls.Add(Me.txtRetryGsm)
        Me.dg.Controls.Add(Me.txtUserName)
        Me.dg.Controls.Add(Me.chkSms3)
        Me.dg.Controls.Add(Me.Label92)
        Me.dg.Controls.Add(Me.chkOnlyFromRubrica)
        Me.dg.Controls.Add(Me.chkSms2)
        Me.dg.Controls.Add(Me.chkDeregModem)
        Me.dg.Controls.Add(Me.gpbxDati)
        Me.dg.Controls.Add(Me.TextBox2)
        Me.dg.Controls.Add(Me.Label207)
        Me.dg.Controls.Add(Me.Label98)
        Me.dg.Controls.Add(Me.lblTak3)
        Me.dg.Controls.Add(Me.txtPhone3)
        Me.dg.Controls.Add(Me.lblTak2)
        Me.dg.Controls.Add(Me.txtTipoModem)
        Me.dg.Controls.Add(Me.txtPhone4)
        Me.dg.Controls.Add(Me.GroupBox8)
        Me.dg.Controls.Add(Me.Label100)
        Me.dg.Controls.Add(Me.chkSms4)
        Me.dg.Controls.Add(Me.txtPhone2)
        Me.dg.Controls.Add(Me.lblTaK1)
        Me.dg.Controls.Add(Me.Label21)
        Me.dg.Controls.Add(Me.txtident)
        Me.dg.Controls.Add(Me.btnLogOff)
        Me.dg.Controls.Add(Me.btnLogOn)
        Me.dg.Controls.Add(Me.rbSIM800C)
        Me.dg.Controls.Add(Me.btnAskSms)
        Me.dg.Controls.Add(Me.lblC4)
        Me.dg.Controls.Add(Me.chkStopTx)
        Me.dg.Controls.Add(Me.txtPack)
        Me.dg.Controls.Add(Me.txtSopRing)
        Me.dg.Controls.Add(Me.chkPriority)
        Me.dg.Controls.Add(Me.Label17)
        Me.dg.Controls.Add(Me.btnIconDisplay_2)
        Me.dg.Controls.Add(Me.lblC3)
        Me.dg.Controls.Add(Me.btnClearModif)
        Me.dg.Controls.Add(Me.Label54)
        Me.dg.Controls.Add(Me.rbT)
        Me.dg.Controls.Add(Me.lblC2)
        Me.dg.Controls.Add(Me.rbU)
        Me.dg.Controls.Add(Me.lblC1)
        Me.dg.Controls.Add(Me.GroupBox24)
        Me.dg.Controls.Add(Me.chkTest)
        Me.dg.Controls.Add(Me.btnInDefault)
        Me.dg.Controls.Add(Me.btnSIlent)
        Me.dg.Location = New System.Drawing.Point(1202, nlblOut)
        Me.dg.Name = "dg"
        Me.dg.Size = New System.Drawing.Size(597, 731)
        Me.dg.TabIndex = 802
        Me.lblTak5.AutoSize = True
        Me.lblTak5.BackColor = System.Drawing.Color.LightGray
        Me.lblTak5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTak5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTak5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTak5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblTak5.Location = New System.Drawing.Point(407, 261)
        Me.lblTak5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTak5.Name = "lblTak5"
        Me.lblTak5.Size = New System.Drawing.Size(13, 15)
        Me.lblTak5.TabIndex = 888
        Me.lblTak5.Text = " "
        Me.lblTak5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTak4.AutoSize = True
        Me.lblTak4.BackColor = System.Drawing.Color.LightGray
        Me.lblTak4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTak4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTak4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTak4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblTak4.Location = New System.Drawing.Point(388, 261)
        Me.lblTak4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTak4.Name = "lblTak4"
        Me.lblTak4.Size = New System.Drawing.Size(13, 15)
        Me.lblTak4.TabIndex = 887
        Me.lblTak4.Text = " "
        Me.lblTak4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTak3.AutoSize = True
        Me.lblTak3.BackColor = System.Drawing.Color.LightGray
        Me.lblTak3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTak3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTak3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTak3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblTak3.Location = New System.Drawing.Point(369, 261)
        Me.lblTak3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTak3.Name = "lblTak3"
        Me.lblTak3.Size = New System.Drawing.Size(13, 15)
        Me.lblTak3.TabIndex = 886
        Me.lblTak3.Text = " "
        Me.lblTak3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTak2.AutoSize = True
        Me.lblTak2.BackColor = System.Drawing.Color.LightGray
        Me.lblTak2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTak2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTak2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTak2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblTak2.Location = New System.Drawing.Point(350, 261)
        Me.lblTak2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTak2.Name = "lblTak2"
        Me.lblTak2.Size = New System.Drawing.Size(13, 15)
        Me.lblTak2.TabIndex = 885
        Me.lblTak2.Text = " "
        Me.lblTak2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GroupBox8.Controls.Add(Me.rbPlatinum)
        Me.GroupBox8.Controls.Add(Me.rbOne)
        Me.GroupBox8.Controls.Add(Me.rbGold)
        Me.GroupBox8.Controls.Add(Me.rbSilver)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(374, 433)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(89, 93)
        Me.GroupBox8.TabIndex = 883
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "GroupBox8"
        Me.lblTaK1.AutoSize = True
        Me.lblTaK1.BackColor = System.Drawing.Color.LightGray
        Me.lblTaK1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTaK1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTaK1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaK1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblTaK1.Location = New System.Drawing.Point(331, 261)
        Me.lblTaK1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTaK1.Name = "lblTaK1"
        Me.lblTaK1.Size = New System.Drawing.Size(13, 15)
        Me.lblTaK1.TabIndex = 884
        Me.lblTaK1.Text = " "
        Me.lblTaK1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label21.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label21.Location = New System.Drawing.Point(153, 179)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(75, 13)
        Me.Label21.TabIndex = 883
    End Sub

End Class
