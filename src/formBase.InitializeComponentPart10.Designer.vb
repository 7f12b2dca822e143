Partial Class formBase
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart10()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formBase))
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabPage13.Text = " INGRESSI "
        Me.TabPage13.UseVisualStyleBackColor = True
        Me.pnlInOut.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.pnlInOut.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlInOut.Controls.Add(Me.Panel46)
        Me.pnlInOut.Controls.Add(Me.Panel23)
        Me.pnlInOut.Controls.Add(Me.Panel45)
        Me.pnlInOut.Controls.Add(Me.dgw1)
        Me.pnlInOut.Controls.Add(Me.btn24HNC)
        Me.pnlInOut.Controls.Add(Me.btn24HNA)
        Me.pnlInOut.Controls.Add(Me.btnUnoUno)
        Me.pnlInOut.Location = New System.Drawing.Point(2, 2)
        Me.pnlInOut.Name = "pnlInOut"
        Me.pnlInOut.Size = New System.Drawing.Size(965, 420)
        Me.pnlInOut.TabIndex = 806
        '
        'Panel46
        '
        Me.Panel46.BackColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Panel46.Controls.Add(Me.Panel18)
        Me.Panel46.Controls.Add(Me.Panel41)
        Me.Panel46.Location = New System.Drawing.Point(490, 275)
        Me.Panel46.Name = "Panel46"
        Me.Panel46.Size = New System.Drawing.Size(61, 137)
        Me.Panel46.TabIndex = 893
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel18.Controls.Add(Me.btnAlert)
        Me.Panel18.Location = New System.Drawing.Point(5, 79)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(52, 54)
        Me.Panel18.TabIndex = 892
        '
        'Panel41
        '
        Me.Panel41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel41.Controls.Add(Me.Button6)
        Me.Panel41.Controls.Add(Me.Label99)
        Me.Panel41.Location = New System.Drawing.Point(5, 5)
        Me.Panel41.Name = "Panel41"
        Me.Panel41.Size = New System.Drawing.Size(52, 70)
        Me.Panel41.TabIndex = 884
        Me.Panel41.Visible = False
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.BackColor = System.Drawing.Color.Transparent
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label99.Location = New System.Drawing.Point(0, 3)
        Me.Label99.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(48, 30)
        Me.Label99.TabIndex = 894
        Me.Label99.Text = "Contact" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ID"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label99.Visible = False
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.Color.White
        Me.Panel23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel23.Controls.Add(Me.Label223)
        Me.Panel23.Controls.Add(Me.chkTx16Ingressi)
        Me.Panel23.Controls.Add(Me.btnScansione)
        Me.Panel23.Controls.Add(Me.Label53)
        Me.Panel23.Controls.Add(Me.Label146)
        Me.Panel23.Controls.Add(Me.txtNumeroSchede)
        Me.Panel23.Controls.Add(Me.chkNOExp1)
        Me.Panel23.Controls.Add(Me.Label80)
        Me.Panel23.Location = New System.Drawing.Point(223, 274)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(264, 139)
        Me.Panel23.TabIndex = 892
        '
        'Label223
        '
        Me.Label223.AutoSize = True
        Me.Label223.BackColor = System.Drawing.Color.Transparent
        Me.Label223.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label223.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label223.Location = New System.Drawing.Point(3, 1)
        Me.Label223.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label223.Name = "Label223"
        Me.Label223.Size = New System.Drawing.Size(252, 18)
        Me.Label223.TabIndex = 896
        Me.Label223.Text = "[Su MicroNet ci sono solo 8 ingressi]"
        Me.Label223.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkTx16Ingressi
        '
        Me.chkTx16Ingressi.AutoSize = True
        Me.chkTx16Ingressi.BackColor = System.Drawing.Color.Transparent
        Me.chkTx16Ingressi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTx16Ingressi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.chkTx16Ingressi.Location = New System.Drawing.Point(5, 112)
        Me.chkTx16Ingressi.Margin = New System.Windows.Forms.Padding(4)
        Me.chkTx16Ingressi.Name = "chkTx16Ingressi"
        Me.chkTx16Ingressi.Size = New System.Drawing.Size(253, 20)
        Me.chkTx16Ingressi.TabIndex = 819
        Me.chkTx16Ingressi.Text = "Messaggi per DuniaLink su16 Ingressi"
        Me.chkTx16Ingressi.UseVisualStyleBackColor = False
        '
        'btnScansione
        '
        Me.btnScansione.BackColor = System.Drawing.Color.LightGray
        Me.btnScansione.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnScansione.FlatAppearance.BorderColor = System.Drawing.Color.Brown
        Me.btnScansione.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnScansione.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnScansione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnScansione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScansione.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnScansione.Image = CType(resources.GetObject("btnScansione.Image"), System.Drawing.Image)
        Me.btnScansione.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnScansione.Location = New System.Drawing.Point(6, 62)
        Me.btnScansione.Margin = New System.Windows.Forms.Padding(4)
        Me.btnScansione.Name = "btnScansione"
        Me.btnScansione.Size = New System.Drawing.Size(166, 47)
        Me.btnScansione.TabIndex = 548
        Me.btnScansione.Text = "Rileva" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Espansioni"
        Me.btnScansione.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnScansione.UseVisualStyleBackColor = False
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label53.Location = New System.Drawing.Point(3, 43)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(143, 15)
        Me.Label53.TabIndex = 885
        Me.Label53.Text = "[Vedi Versione Firmware]"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label146.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label146.Location = New System.Drawing.Point(179, 59)
        Me.Label146.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(70, 16)
        Me.Label146.TabIndex = 815
        Me.Label146.Text = "N° schede"
        Me.Label146.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkNOExp1
        '
        Me.chkNOExp1.AutoSize = True
        Me.chkNOExp1.BackColor = System.Drawing.Color.Transparent
        Me.chkNOExp1.Checked = True
        Me.chkNOExp1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNOExp1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNOExp1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.chkNOExp1.Location = New System.Drawing.Point(154, 25)
        Me.chkNOExp1.Margin = New System.Windows.Forms.Padding(4)
        Me.chkNOExp1.Name = "chkNOExp1"
        Me.chkNOExp1.Size = New System.Drawing.Size(101, 20)
        Me.chkNOExp1.TabIndex = 820
        Me.chkNOExp1.Text = "NESSUNO"
        Me.chkNOExp1.UseVisualStyleBackColor = False
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.BackColor = System.Drawing.Color.Transparent
        Me.Label80.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label80.Location = New System.Drawing.Point(3, 24)
        Me.Label80.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(149, 18)
        Me.Label80.TabIndex = 894
        Me.Label80.Text = "Moduli di Espansione"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel45
        '
        Me.Panel45.BackColor = System.Drawing.Color.Orange
        Me.Panel45.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel45.Controls.Add(Me.gpbxToPerseo)
        Me.Panel45.Controls.Add(Me.gpbxToDunia)
        Me.Panel45.Location = New System.Drawing.Point(554, 274)
        Me.Panel45.Name = "Panel45"
        Me.Panel45.Size = New System.Drawing.Size(406, 140)
        Me.Panel45.TabIndex = 892
        '
        'gpbxToPerseo
        '
        Me.gpbxToPerseo.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.gpbxToPerseo.Controls.Add(Me.cmbTampextPerseo)
        Me.gpbxToPerseo.Controls.Add(Me.Label212)
        Me.gpbxToPerseo.Controls.Add(Me.cmbImpPerseo)
        Me.gpbxToPerseo.Controls.Add(Me.cmbTampintPerseo)
        Me.gpbxToPerseo.Controls.Add(Me.Label228)
        Me.gpbxToPerseo.Controls.Add(Me.cmbPanicPerseo)
        Me.gpbxToPerseo.Controls.Add(Me.Label230)
        Me.gpbxToPerseo.Controls.Add(Me.Label236)
        Me.gpbxToPerseo.Controls.Add(Me.Label209)
        Me.gpbxToPerseo.Font = New System.Drawing.Font("Microsoft Sans Serif", 1.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpbxToPerseo.ForeColor = System.Drawing.Color.MediumBlue
        Me.gpbxToPerseo.Location = New System.Drawing.Point(3, 62)
        Me.gpbxToPerseo.Name = "gpbxToPerseo"
        Me.gpbxToPerseo.Size = New System.Drawing.Size(396, 71)
        Me.gpbxToPerseo.TabIndex = 867
        Me.gpbxToPerseo.TabStop = False
        '
        'cmbTampextPerseo
        '
        Me.cmbTampextPerseo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTampextPerseo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTampextPerseo.ForeColor = System.Drawing.Color.Black
        Me.cmbTampextPerseo.FormattingEnabled = True
        Me.cmbTampextPerseo.Items.AddRange(New Object() {"  0", "  1", "  2", "  3", "  4", "  5", "  6", "  7", "  8", "  9", " 10", " 11", " 12", " 13", " 14", " 15", " 16"})
        Me.cmbTampextPerseo.Location = New System.Drawing.Point(333, 38)
        Me.cmbTampextPerseo.Name = "cmbTampextPerseo"
        Me.cmbTampextPerseo.Size = New System.Drawing.Size(58, 24)
        Me.cmbTampextPerseo.TabIndex = 898
        '
        'Label212
        '
        Me.Label212.AutoSize = True
        Me.Label212.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label212.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label212.Location = New System.Drawing.Point(5, 3)
        Me.Label212.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(77, nLabelZone)
        Me.Label212.TabIndex = 899
        Me.Label212.Text = "Ingressi di" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "servizio per" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "UlixServer/" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pe" &
            "rseo"
        Me.Label212.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbImpPerseo
        '
        Me.cmbImpPerseo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbImpPerseo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbImpPerseo.ForeColor = System.Drawing.Color.Black
        Me.cmbImpPerseo.FormattingEnabled = True
        Me.cmbImpPerseo.Items.AddRange(New Object() {"  0", "  1", "  2", "  3", "  4", "  5", "  6", "  7", "  8", "  9", " 10", " 11", " 12", " 13", " 14", " 15", " 16"})
        Me.cmbImpPerseo.Location = New System.Drawing.Point(101, 39)
        Me.cmbImpPerseo.Name = "cmbImpPerseo"
        Me.cmbImpPerseo.Size = New System.Drawing.Size(58, 24)
        Me.cmbImpPerseo.TabIndex = 895
        '
        'cmbTampintPerseo
        '
        Me.cmbTampintPerseo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTampintPerseo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTampintPerseo.ForeColor = System.Drawing.Color.Black
        Me.cmbTampintPerseo.FormattingEnabled = True
        Me.cmbTampintPerseo.Items.AddRange(New Object() {"  0", "  1", "  2", "  3", "  4", "  5", "  6", "  7", "  8", "  9", " 10", " 11", " 12", " 13", " 14", " 15", " 16"})
        Me.cmbTampintPerseo.Location = New System.Drawing.Point(255, 38)
        Me.cmbTampintPerseo.Name = "cmbTampintPerseo"
        Me.cmbTampintPerseo.Size = New System.Drawing.Size(58, 24)
        Me.cmbTampintPerseo.TabIndex = 897
        '
        'Label228
        '
        Me.Label228.AutoSize = True
        Me.Label228.BackColor = System.Drawing.Color.Transparent
        Me.Label228.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label228.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label228.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label228.Location = New System.Drawing.Point(176, 21)
        Me.Label228.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New System.Drawing.Size(50, 16)
        Me.Label228.TabIndex = 680
        Me.Label228.Text = "Panico"
        Me.Label228.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbPanicPerseo
        '
        Me.cmbPanicPerseo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPanicPerseo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPanicPerseo.ForeColor = System.Drawing.Color.Black
        Me.cmbPanicPerseo.FormattingEnabled = True
        Me.cmbPanicPerseo.Items.AddRange(New Object() {"  0", "  1", "  2", "  3", "  4", "  5", "  6", "  7", "  8", "  9", " 10", " 11", " 12", " 13", " 14", " 15", " 16"})
        Me.cmbPanicPerseo.Location = New System.Drawing.Point(179, 38)
        Me.cmbPanicPerseo.Name = "cmbPanicPerseo"
        Me.cmbPanicPerseo.Size = New System.Drawing.Size(58, 24)
        Me.cmbPanicPerseo.TabIndex = 896
        '
        'Label230
        '
        Me.Label230.AutoSize = True
        Me.Label230.BackColor = System.Drawing.Color.Transparent
        Me.Label230.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label230.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label230.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label230.Location = New System.Drawing.Point(327, 6)
        Me.Label230.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label230.Name = "Label230"
        Me.Label230.Size = New System.Drawing.Size(56, nlblOut)
        Me.Label230.TabIndex = 684
        Me.Label230.Text = "Tamper" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "esterno"
        Me.Label230.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label236
        '
        Me.Label236.AutoSize = True
        Me.Label236.BackColor = System.Drawing.Color.Transparent
        Me.Label236.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label236.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label236.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label236.Location = New System.Drawing.Point(247, 6)
        Me.Label236.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label236.Name = "Label236"
        Me.Label236.Size = New System.Drawing.Size(56, nlblOut)
        Me.Label236.TabIndex = 682
        Me.Label236.Text = "Tamper" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Interno"
        Me.Label236.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label209
        '
        Me.Label209.AutoSize = True
        Me.Label209.BackColor = System.Drawing.Color.Transparent
        Me.Label209.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label209.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label209.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label209.Location = New System.Drawing.Point(98, 6)
        Me.Label209.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(59, nlblOut)
        Me.Label209.TabIndex = 356
        Me.Label209.Text = "Stato" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Impianto"
        Me.Label209.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gpbxToDunia
        '
        Me.gpbxToDunia.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.gpbxToDunia.Controls.Add(Me.Label214)
        Me.gpbxToDunia.Controls.Add(Me.chkImpDunia)
        Me.gpbxToDunia.Controls.Add(Me.chkPanicDunia)
        Me.gpbxToDunia.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpbxToDunia.ForeColor = System.Drawing.Color.MediumBlue
        Me.gpbxToDunia.Location = New System.Drawing.Point(3, 3)
        Me.gpbxToDunia.Name = "gpbxToDunia"
        Me.gpbxToDunia.Size = New System.Drawing.Size(396, 55)
        Me.gpbxToDunia.TabIndex = 883
        Me.gpbxToDunia.TabStop = False
        '
        'Label214
        '
        Me.Label214.AutoSize = True
        Me.Label214.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label214.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label214.Location = New System.Drawing.Point(5, 4)
        Me.Label214.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(77, 48)
        Me.Label214.TabIndex = 900
        Me.Label214.Text = "Ingressi di" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "servizio per" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DuniaLink"
        Me.Label214.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkImpDunia
        '
        Me.chkImpDunia.AutoSize = True
        Me.chkImpDunia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkImpDunia.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkImpDunia.Location = New System.Drawing.Point(103, 8)
        Me.chkImpDunia.Name = "chkImpDunia"
        Me.chkImpDunia.Size = New System.Drawing.Size(287, 20)
        Me.chkImpDunia.TabIndex = 353
        Me.chkImpDunia.Text = "Trasmetti Stato Impianto come Ingresso N°1"
        Me.chkImpDunia.UseVisualStyleBackColor = True
        '
        'chkPanicDunia
        '
        Me.chkPanicDunia.AutoSize = True
        Me.chkPanicDunia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPanicDunia.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkPanicDunia.Location = New System.Drawing.Point(103, 30)
        Me.chkPanicDunia.Name = "chkPanicDunia"
        Me.chkPanicDunia.Size = New System.Drawing.Size(253, 20)
        Me.chkPanicDunia.TabIndex = 354
        Me.chkPanicDunia.Text = "Trasmetti il Panico come Ingresso N°2"
        Me.chkPanicDunia.UseVisualStyleBackColor = True
        '
        'dgw1
        '
        Me.dgw1.AllowUserToAddRows = False
        Me.dgw1.AllowUserToDeleteRows = False
        Me.dgw1.AllowUserToResizeColumns = False
        Me.dgw1.AllowUserToResizeRows = False
        Me.dgw1.BackgroundColor = System.Drawing.Color.White
        Me.dgw1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgw1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgw1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgw1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NumLocale, Me.NumCentro, Me.Column1, Me.Impiego, Me.spontanea, Me.Tin, Me.Toff, Me.ritout, Me.ritardoin, Me.relay, Me.sirena, Me.Column2})
        Me.dgw1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgw1.GridColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(107, Byte), Integer))
        Me.dgw1.Location = New System.Drawing.Point(1, 2)
        Me.dgw1.MultiSelect = False
        Me.dgw1.Name = "dgw1"
        Me.dgw1.RowHeadersVisible = False
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgw1.RowsDefaultCellStyle = DataGridViewCellStyle26
        Me.dgw1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgw1.Size = New System.Drawing.Size(959, 265)
        Me.dgw1.TabIndex = 873
        '
        'NumLocale
        '
        Me.NumLocale.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.Black
        Me.NumLocale.DefaultCellStyle = DataGridViewCellStyle27
        Me.NumLocale.DividerWidth = 1
        Me.NumLocale.HeaderText = "Ingresso locale"
        Me.NumLocale.MaxInputLength = 80
        Me.NumLocale.MinimumWidth = 10
        Me.NumLocale.Name = "NumLocale"
        Me.NumLocale.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NumLocale.Width = 66
        '
        'NumCentro
        '
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle28.NullValue = "1"
        Me.NumCentro.DefaultCellStyle = DataGridViewCellStyle28
        Me.NumCentro.DividerWidth = 1
        Me.NumCentro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NumCentro.HeaderText = "N° ingresso in Centrale"
        Me.NumCentro.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        Me.NumCentro.MaxDropDownItems = 17
        Me.NumCentro.MinimumWidth = 10
        Me.NumCentro.Name = "NumCentro"
        Me.NumCentro.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NumCentro.Width = 80
        '
        'Column1
        '
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.Black
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle29
        Me.Column1.DividerWidth = 1
        Me.Column1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Column1.HeaderText = "Operatività"
        Me.Column1.Items.AddRange(New Object() {"DISABILITATO", "Normalmente CHIUSO", "Normalmente APERTO", "Bilanciato", "Switch"})
        Me.Column1.Name = "Column1"
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column1.Width = 180
        '
        'Impiego
        '
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle30.NullValue = "24 ORE (sempre attivo)"
        Me.Impiego.DefaultCellStyle = DataGridViewCellStyle30
        Me.Impiego.DividerWidth = 1
        Me.Impiego.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Impiego.HeaderText = "Impiego"
        Me.Impiego.Items.AddRange(New Object() {"CONDIZIONATO", "24 ORE", "Inseritore Toggle", "Inseritore Statico", "Panico"})
        Me.Impiego.Name = "Impiego"
        Me.Impiego.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Impiego.Width = 145
        '
        'spontanea
        '
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle31.NullValue = False
        Me.spontanea.DefaultCellStyle = DataGridViewCellStyle31
        Me.spontanea.DividerWidth = 1
        Me.spontanea.HeaderText = "Trasmetti Eventi"
        Me.spontanea.Name = "spontanea"
        Me.spontanea.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spontanea.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.spontanea.ToolTipText = "Trasmissione spontanea variazioni"
        Me.spontanea.Width = 68
        '
        'Tin
        '
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.Black
        Me.Tin.DefaultCellStyle = DataGridViewCellStyle32
        Me.Tin.DividerWidth = 1
        Me.Tin.HeaderText = "Filtro ON (sec.)"
        Me.Tin.MaxInputLength = 4
        Me.Tin.Name = "Tin"
        Me.Tin.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Tin.ToolTipText = "Filtro ON aggiuntivo. 0=200ms; 1 .. 3000 secondi"
        Me.Tin.Width = 50
        '
        'Toff
        '
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle33.NullValue = Nothing
        Me.Toff.DefaultCellStyle = DataGridViewCellStyle33
        Me.Toff.DividerWidth = 1
        Me.Toff.HeaderText = "Filtro OFF (sec.)"
        Me.Toff.MaxInputLength = 4
        Me.Toff.Name = "Toff"
        Me.Toff.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Toff.ToolTipText = "Filtro OFF aggiuntivo. 0=200ms; 1 .. 3000 secondi"
        Me.Toff.Width = 50
        '
        'ritout
        '
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle34.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle34.NullValue = False
        Me.ritout.DefaultCellStyle = DataGridViewCellStyle34
        Me.ritout.DividerWidth = 1
        Me.ritout.HeaderText = "Ritardo Uscita"
        Me.ritout.Name = "ritout"
        Me.ritout.Width = 60
        '
        'ritardoin
        '
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle35.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle35.NullValue = False
        Me.ritardoin.DefaultCellStyle = DataGridViewCellStyle35
        Me.ritardoin.DividerWidth = 1
        Me.ritardoin.HeaderText = "Ritardo Ingresso"
        Me.ritardoin.Name = "ritardoin"
        Me.ritardoin.Width = nLabelZone
        '
        'relay
        '
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle36.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle36.NullValue = False
        Me.relay.DefaultCellStyle = DataGridViewCellStyle36
        Me.relay.DividerWidth = 1
        Me.relay.HeaderText = "Attiva Relay"
        Me.relay.Name = "relay"
        Me.relay.Width = 50
        '
        'sirena
        '
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle37.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle37.NullValue = False
        Me.sirena.DefaultCellStyle = DataGridViewCellStyle37
        Me.sirena.DividerWidth = 1
        Me.sirena.HeaderText = "Attiva Sirena"
        Me.sirena.Name = "sirena"
        Me.sirena.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.sirena.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.sirena.Width = 50
        '
        'Column2
        '
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle38.ForeColor = System.Drawing.Color.Black
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle38
        Me.Column2.DividerWidth = 1
        Me.Column2.HeaderText = "CID (solo per IoT)"
        Me.Column2.MaxInputLength = 3
        Me.Column2.Name = "Column2"
        Me.Column2.ToolTipText = "Codice Evento (v. Info)"
        Me.Column2.Visible = False
        Me.Column2.Width = 86
        '
        'btn24HNC
        '
        Me.btn24HNC.BackColor = System.Drawing.Color.White
        Me.btn24HNC.FlatAppearance.BorderColor = System.Drawing.Color.Brown
        Me.btn24HNC.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btn24HNC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn24HNC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn24HNC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn24HNC.ForeColor = System.Drawing.Color.Black
        Me.btn24HNC.Image = CType(resources.GetObject("btn24HNC.Image"), System.Drawing.Image)
        Me.btn24HNC.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn24HNC.Location = New System.Drawing.Point(1, 274)
        Me.btn24HNC.Name = "btn24HNC"
        Me.btn24HNC.Size = New System.Drawing.Size(218, 43)
        Me.btn24HNC.TabIndex = 888
        Me.btn24HNC.TabStop = False
        Me.btn24HNC.Text = "TUTTI 24 ORE Normalmente" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Chiusi con Ton/Toff = 200 ms"
        Me.btn24HNC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn24HNC.UseVisualStyleBackColor = False
        '
        'btn24HNA
        '
        Me.btn24HNA.BackColor = System.Drawing.Color.White
        Me.btn24HNA.FlatAppearance.BorderColor = System.Drawing.Color.Brown
        Me.btn24HNA.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btn24HNA.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn24HNA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn24HNA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn24HNA.ForeColor = System.Drawing.Color.Black
        Me.btn24HNA.Image = CType(resources.GetObject("btn24HNA.Image"), System.Drawing.Image)
        Me.btn24HNA.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn24HNA.Location = New System.Drawing.Point(1, 322)
        Me.btn24HNA.Name = "btn24HNA"
        Me.btn24HNA.Size = New System.Drawing.Size(218, 43)
        Me.btn24HNA.TabIndex = 889
        Me.btn24HNA.TabStop = False
        Me.btn24HNA.Text = "TUTTI 24 ORE Normalmente" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Aperti con Ton/Toff = 200 ms"
        Me.btn24HNA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn24HNA.UseVisualStyleBackColor = False
        '
        'btnUnoUno
        '
        Me.btnUnoUno.BackColor = System.Drawing.Color.White
        Me.btnUnoUno.FlatAppearance.BorderColor = System.Drawing.Color.Brown
        Me.btnUnoUno.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnUnoUno.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnUnoUno.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUnoUno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnoUno.ForeColor = System.Drawing.Color.Black
        Me.btnUnoUno.Image = CType(resources.GetObject("btnUnoUno.Image"), System.Drawing.Image)
        Me.btnUnoUno.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUnoUno.Location = New System.Drawing.Point(1, 369)
        Me.btnUnoUno.Name = "btnUnoUno"
        Me.btnUnoUno.Size = New System.Drawing.Size(218, 43)
        Me.btnUnoUno.TabIndex = 890
        Me.btnUnoUno.TabStop = False
        Me.btnUnoUno.Text = "Set corrispondenza uno-uno" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "tra ingressi locali e di centrale"
        Me.btnUnoUno.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUnoUno.UseVisualStyleBackColor = False
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.pnlUscite)
        Me.TabPage6.Location = New System.Drawing.Point(4, 34)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(970, 425)
        Me.TabPage6.TabIndex = 12
        Me.TabPage6.Tag = "5"
        Me.TabPage6.Text = " USCITE-NOTIFICHE-TAMPER "
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'pnlUscite
        '
        Me.pnlUscite.Controls.Add(Me.Panel19)
        Me.pnlUscite.Controls.Add(Me.Panel44)
        Me.pnlUscite.Controls.Add(Me.Panel36)
        Me.pnlUscite.Location = New System.Drawing.Point(1, 3)
        Me.pnlUscite.Name = "pnlUscite"
        Me.pnlUscite.Size = New System.Drawing.Size(970, 418)
        Me.pnlUscite.TabIndex = 863
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel19.Controls.Add(Me.Label242)
        Me.Panel19.Controls.Add(Me.btnAllOutOpen)
        Me.Panel19.Controls.Add(Me.dgwOut)
        Me.Panel19.Controls.Add(Me.Label4)
        Me.Panel19.Controls.Add(Me.Button15)
        Me.Panel19.Location = New System.Drawing.Point(2, 2)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(726, 301)
        Me.Panel19.TabIndex = 893
        '
        'Label242
        '
        Me.Label242.AutoSize = True
        Me.Label242.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label242.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label242.Location = New System.Drawing.Point(561, 7)
        Me.Label242.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label242.Name = "Label242"
        Me.Label242.Size = New System.Drawing.Size(148, 36)
        Me.Label242.TabIndex = 894
        Me.Label242.Text = "[Su MicroNet ci sono" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " solo 8 uscite]"
        Me.Label242.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAllOutOpen
        '
        Me.btnAllOutOpen.BackColor = System.Drawing.Color.White
        Me.btnAllOutOpen.FlatAppearance.BorderColor = System.Drawing.Color.Brown
        Me.btnAllOutOpen.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnAllOutOpen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAllOutOpen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAllOutOpen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAllOutOpen.ForeColor = System.Drawing.Color.Black
        Me.btnAllOutOpen.Image = CType(resources.GetObject("btnAllOutOpen.Image"), System.Drawing.Image)
        Me.btnAllOutOpen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAllOutOpen.Location = New System.Drawing.Point(93, 3)
        Me.btnAllOutOpen.Name = "btnAllOutOpen"
        Me.btnAllOutOpen.Size = New System.Drawing.Size(438, 43)
        Me.btnAllOutOpen.TabIndex = 892
        Me.btnAllOutOpen.TabStop = False
        Me.btnAllOutOpen.Text = "Programma tutte le Uscite come Bistabili Normalmente Aperte" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "per Comandi di Attivazione inviati dal" & _
            "la Centrale Operativa"
        Me.btnAllOutOpen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAllOutOpen.UseVisualStyleBackColor = False
        '
        'dgwOut
        '
        Me.dgwOut.AllowUserToAddRows = False
        Me.dgwOut.AllowUserToDeleteRows = False
        Me.dgwOut.AllowUserToResizeColumns = False
        Me.dgwOut.AllowUserToResizeRows = False
        Me.dgwOut.BackgroundColor = System.Drawing.Color.White
        Me.dgwOut.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgwOut.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgwOut.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgwOut.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewComboBoxColumn2, Me.DataGridViewComboBoxColumn3, Me.DataGridViewTextBoxColumn2})
        Me.dgwOut.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgwOut.GridColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(107, Byte), Integer))
        Me.dgwOut.Location = New System.Drawing.Point(2, 49)
        Me.dgwOut.MultiSelect = False
        Me.dgwOut.Name = "dgwOut"
        Me.dgwOut.RowHeadersVisible = False
        DataGridViewCellStyle39.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgwOut.RowsDefaultCellStyle = DataGridViewCellStyle39
        Me.dgwOut.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgwOut.Size = New System.Drawing.Size(718, 245)
        Me.dgwOut.TabIndex = 874
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle40.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle40
        Me.DataGridViewTextBoxColumn1.DividerWidth = 1
        Me.DataGridViewTextBoxColumn1.HeaderText = "N°"
        Me.DataGridViewTextBoxColumn1.MaxInputLength = 40
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 10
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 37
        '
        'DataGridViewComboBoxColumn2
        '
        DataGridViewCellStyle41.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle41.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewComboBoxColumn2.DefaultCellStyle = DataGridViewCellStyle41
        Me.DataGridViewComboBoxColumn2.DividerWidth = 1
        Me.DataGridViewComboBoxColumn2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewComboBoxColumn2.HeaderText = "Modalità"
        Me.DataGridViewComboBoxColumn2.Name = "DataGridViewComboBoxColumn2"
        Me.DataGridViewComboBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn2.Width = 233
        '
        'DataGridViewComboBoxColumn3
        '
        DataGridViewCellStyle42.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle42.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle42.NullValue = "24 ORE (sempre attivo)"
        Me.DataGridViewComboBoxColumn3.DefaultCellStyle = DataGridViewCellStyle42
        Me.DataGridViewComboBoxColumn3.DividerWidth = 1
        Me.DataGridViewComboBoxColumn3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewComboBoxColumn3.HeaderText = "Impiego"
        Me.DataGridViewComboBoxColumn3.Name = "DataGridViewComboBoxColumn3"
        Me.DataGridViewComboBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn3.Width = 317
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle43.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle43.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle43
        Me.DataGridViewTextBoxColumn2.DividerWidth = 1
        Me.DataGridViewTextBoxColumn2.HeaderText = "Tempo Impulso [millisecondi]"
        Me.DataGridViewTextBoxColumn2.MaxInputLength = 5
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.ToolTipText = "Tempo tra 0 .. 25.000 msec"
        Me.DataGridViewTextBoxColumn2.Width = 110
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label4.Location = New System.Drawing.Point(4, 2)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 18)
        Me.Label4.TabIndex = 893
        Me.Label4.Text = "Uscite"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel44
        '
        Me.Panel44.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel44.Controls.Add(Me.TextBox5)
        Me.Panel44.Controls.Add(Me.Label79)
        Me.Panel44.Controls.Add(Me.chkRiserva)
        Me.Panel44.Controls.Add(Me.chkSendJammer)
        Me.Panel44.Controls.Add(Me.chkTxOnOff2)
        Me.Panel44.Controls.Add(Me.chkSendLan)
        Me.Panel44.Controls.Add(Me.txtFiltraRete)
        Me.Panel44.Controls.Add(Me.chkMaskTamper)
        Me.Panel44.Controls.Add(Me.chkSendReset)
        Me.Panel44.Controls.Add(Me.chkSendRete)
        Me.Panel44.Controls.Add(Me.chkSendBatt)
        Me.Panel44.Controls.Add(Me.Label81)
        Me.Panel44.Controls.Add(Me.chkDeregistrato)
        Me.Panel44.Location = New System.Drawing.Point(3, 312)
        Me.Panel44.Name = "Panel44"
        Me.Panel44.Size = New System.Drawing.Size(963, 102)
        Me.Panel44.TabIndex = 815
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox5.Location = New System.Drawing.Point(882, 33)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(67, 15)
        Me.TextBox5.TabIndex = 892
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.BackColor = System.Drawing.Color.Transparent
        Me.Label79.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label79.Location = New System.Drawing.Point(4, 5)
        Me.Label79.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(98, 54)
        Me.Label79.TabIndex = 895
        Me.Label79.Text = "Trasmissione" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Notifiche" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Diagnostiche"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkRiserva
        '
        Me.chkRiserva.AutoSize = True
        Me.chkRiserva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRiserva.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.chkRiserva.Location = New System.Drawing.Point(402, 76)
        Me.chkRiserva.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.chkRiserva.Name = "chkRiserva"
        Me.chkRiserva.Size = New System.Drawing.Size(546, 20)
        Me.chkRiserva.TabIndex = 813
        Me.chkRiserva.Text = "Indica ""Via Riserva"" nei messaggi a DuniaLink [Spuntare solo se previsti Lan e Modem" &
    "]"
        Me.chkRiserva.UseVisualStyleBackColor = True
        Me.chkRiserva.Visible = False
        '
        'chkSendJammer
        '
        Me.chkSendJammer.AutoSize = True
        Me.chkSendJammer.BackColor = System.Drawing.Color.Transparent
        Me.chkSendJammer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSendJammer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.chkSendJammer.Location = New System.Drawing.Point(182, 76)
        Me.chkSendJammer.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSendJammer.Name = "chkSendJammer"
        Me.chkSendJammer.Size = New System.Drawing.Size(168, 20)
        Me.chkSendJammer.TabIndex = 808
        Me.chkSendJammer.Text = "Jammer Detect [via lan]"
        Me.chkSendJammer.UseVisualStyleBackColor = False
        '
        'chkTxOnOff2
        '
        Me.chkTxOnOff2.AutoSize = True
        Me.chkTxOnOff2.BackColor = System.Drawing.Color.Transparent
        Me.chkTxOnOff2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTxOnOff2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.chkTxOnOff2.Location = New System.Drawing.Point(402, 54)
        Me.chkTxOnOff2.Margin = New System.Windows.Forms.Padding(4)
        Me.chkTxOnOff2.Name = "chkTxOnOff2"
        Me.chkTxOnOff2.Size = New System.Drawing.Size(338, 20)
        Me.chkTxOnOff2.TabIndex = 814
        Me.chkTxOnOff2.Text = "Trasmetti le Variazioni di Stato Impianto [No Privacy]"
        Me.chkTxOnOff2.UseVisualStyleBackColor = False
        '
        'chkSendLan
        '
        Me.chkSendLan.AutoSize = True
        Me.chkSendLan.BackColor = System.Drawing.Color.Transparent
        Me.chkSendLan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSendLan.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.chkSendLan.Location = New System.Drawing.Point(182, 54)
        Me.chkSendLan.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSendLan.Name = "chkSendLan"
        Me.chkSendLan.Size = New System.Drawing.Size(206, 20)
        Me.chkSendLan.TabIndex = 807
        Me.chkSendLan.Text = "Problemi di Connessione LAN"
        Me.chkSendLan.UseVisualStyleBackColor = False
        '
        'chkMaskTamper
        '
        Me.chkMaskTamper.AutoSize = True
        Me.chkMaskTamper.BackColor = System.Drawing.Color.Transparent
        Me.chkMaskTamper.Enabled = False
        Me.chkMaskTamper.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMaskTamper.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.chkMaskTamper.Location = New System.Drawing.Point(402, nlblOut)
        Me.chkMaskTamper.Margin = New System.Windows.Forms.Padding(4)
        Me.chkMaskTamper.Name = "chkMaskTamper"
        Me.chkMaskTamper.Size = New System.Drawing.Size(366, 20)
        Me.chkMaskTamper.TabIndex = 813
        Me.chkMaskTamper.Text = "Maschera Tamper [Solo per Centrale UlixServer/Perseo]"
        Me.chkMaskTamper.UseVisualStyleBackColor = False
        '
        'chkSendReset
        '
        Me.chkSendReset.AutoSize = True
        Me.chkSendReset.BackColor = System.Drawing.Color.Transparent
        Me.chkSendReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSendReset.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.chkSendReset.Location = New System.Drawing.Point(182, 10)
        Me.chkSendReset.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSendReset.Name = "chkSendReset"
        Me.chkSendReset.Size = New System.Drawing.Size(122, 20)
        Me.chkSendReset.TabIndex = 805
        Me.chkSendReset.Text = "Reset Apparato"
        Me.chkSendReset.UseVisualStyleBackColor = False
        '
        'chkSendRete
        '
        Me.chkSendRete.AutoSize = True
        Me.chkSendRete.BackColor = System.Drawing.Color.Transparent
        Me.chkSendRete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSendRete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.chkSendRete.Location = New System.Drawing.Point(402, 10)
        Me.chkSendRete.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSendRete.Name = "chkSendRete"
        Me.chkSendRete.Size = New System.Drawing.Size(195, 20)
        Me.chkSendRete.TabIndex = 806
        Me.chkSendRete.Text = "Mancanza Tensione di Rete"
        Me.chkSendRete.UseVisualStyleBackColor = False
        '
        'chkSendBatt
        '
        Me.chkSendBatt.AutoSize = True
        Me.chkSendBatt.BackColor = System.Drawing.Color.Transparent
        Me.chkSendBatt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSendBatt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.chkSendBatt.Location = New System.Drawing.Point(182, nlblOut)
        Me.chkSendBatt.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSendBatt.Name = "chkSendBatt"
        Me.chkSendBatt.Size = New System.Drawing.Size(181, 20)
        Me.chkSendBatt.TabIndex = 804
        Me.chkSendBatt.Text = "Batteria Apparato Scarica"
        Me.chkSendBatt.UseVisualStyleBackColor = False
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label81.Location = New System.Drawing.Point(666, 11)
        Me.Label81.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(202, 16)
        Me.Label81.TabIndex = 810
        Me.Label81.Text = "Tempo di Filtraggio Rete [minuti]"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkDeregistrato
        '
        Me.chkDeregistrato.AutoSize = True
        Me.chkDeregistrato.BackColor = System.Drawing.Color.Transparent
        Me.chkDeregistrato.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDeregistrato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.chkDeregistrato.Location = New System.Drawing.Point(7, 76)
        Me.chkDeregistrato.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDeregistrato.Name = "chkDeregistrato"
        Me.chkDeregistrato.Size = New System.Drawing.Size(167, 20)
        Me.chkDeregistrato.TabIndex = 244
        Me.chkDeregistrato.Text = "Dereg. modem [via lan]"
        Me.chkDeregistrato.UseVisualStyleBackColor = False
        Me.chkDeregistrato.Visible = False
        '
        'Panel36
        '
        Me.Panel36.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel36.Controls.Add(Me.Label246)
        Me.Panel36.Controls.Add(Me.Label245)
        Me.Panel36.Controls.Add(Me.Label244)
        Me.Panel36.Controls.Add(Me.pnlRelay)
        Me.Panel36.Controls.Add(Me.rbTamperClose)
        Me.Panel36.Controls.Add(Me.rbTamperOpen)
        Me.Panel36.Controls.Add(Me.chkTamperSirInt)
        Me.Panel36.Controls.Add(Me.rbNoTamper)
        Me.Panel36.Controls.Add(Me.chkTxTamperRestore)
        Me.Panel36.Controls.Add(Me.Label25)
        Me.Panel36.Controls.Add(Me.chkTxTamperAlarm)
        Me.Panel36.Controls.Add(Me.chkTamperSirExt)
        Me.Panel36.Controls.Add(Me.chkTamperRelay)
        Me.Panel36.Controls.Add(Me.PictureBox7)
        Me.Panel36.Location = New System.Drawing.Point(731, 1)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(235, 301)
        Me.Panel36.TabIndex = 892
        '
        'Label246
        '
        Me.Label246.AutoSize = True
        Me.Label246.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label246.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label246.Location = New System.Drawing.Point(65, 141)
        Me.Label246.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label246.Name = "Label246"
        Me.Label246.Size = New System.Drawing.Size(100, 15)
        Me.Label246.TabIndex = 901
        Me.Label246.Text = "[NO su MicroNet]"
        Me.Label246.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label245
        '
        Me.Label245.AutoSize = True
        Me.Label245.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label245.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label245.Location = New System.Drawing.Point(110, 178)
        Me.Label245.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label245.Name = "Label245"
        Me.Label245.Size = New System.Drawing.Size(117, 16)
        Me.Label245.TabIndex = 900
        Me.Label245.Text = " [solo vers. Home]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label245.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label244
        '
        Me.Label244.AutoSize = True
        Me.Label244.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label244.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label244.Location = New System.Drawing.Point(110, 160)
        Me.Label244.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label244.Name = "Label244"
        Me.Label244.Size = New System.Drawing.Size(117, 16)
        Me.Label244.TabIndex = 899
        Me.Label244.Text = " [solo vers. Home]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label244.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlRelay
        '
        Me.pnlRelay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRelay.Controls.Add(Me.Label232)
        Me.pnlRelay.Controls.Add(Me.Label219)
        Me.pnlRelay.Controls.Add(Me.txtSmetti)
        Me.pnlRelay.Controls.Add(Me.Label218)
        Me.pnlRelay.Controls.Add(Me.Label217)
        Me.pnlRelay.Controls.Add(Me.Label216)
        Me.pnlRelay.Controls.Add(Me.txtAlGiorno)
        Me.pnlRelay.Controls.Add(Me.txtAllarme)
        Me.pnlRelay.Location = New System.Drawing.Point(4, 201)
        Me.pnlRelay.Name = "pnlRelay"
        Me.pnlRelay.Size = New System.Drawing.Size(224, 93)
        Me.pnlRelay.TabIndex = 897
        Me.pnlRelay.Visible = False
        '
        'Label232
        '
        Me.Label232.AutoSize = True
        Me.Label232.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label232.ForeColor = System.Drawing.Color.MediumBlue

    End Sub

End Class
