Partial Public Class formBase

    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formBase))
        Me.Label32.Size = New System.Drawing.Size(219, 26)
        Me.Label32.TabIndex = 63
        Me.Label32.Text = "Trasmissione Periodica di Emergenza" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "con SMS [ore]"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(10, 102)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(260, 13)
        Me.Label33.TabIndex = 65
        Me.Label33.Text = "Trasmissione Periodica Stato Generale [ore]"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label100
        Me.Label100.AutoSize = True
        Me.Label100.BackColor = System.Drawing.Color.Transparent
        Me.Label100.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label100.Location = New System.Drawing.Point(11, 607)
        Me.Label100.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(14, 13)
        Me.Label100.TabIndex = 384
        Me.Label100.Text = "4"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label98
        Me.Label98.AutoSize = True
        Me.Label98.BackColor = System.Drawing.Color.Transparent
        Me.Label98.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label98.Location = New System.Drawing.Point(11, 587)
        Me.Label98.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(14, 13)
        Me.Label98.TabIndex = 383
        Me.Label98.Text = "3"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label92
        Me.Label92.AutoSize = True
        Me.Label92.BackColor = System.Drawing.Color.Transparent
        Me.Label92.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label92.Location = New System.Drawing.Point(11, 566)
        Me.Label92.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(14, 13)
        Me.Label92.TabIndex = 382
        Me.Label92.Text = "2"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label39
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label39.Location = New System.Drawing.Point(10, 86)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(408, 16)
        Me.Label39.TabIndex = 67
        Me.Label39.Text = "N° massimo di SMS inoltrabili nella finestra temporale programmata"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(10, 61)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(437, 16)
        Me.Label24.TabIndex = 66
        Me.Label24.Text = "Finestra temporale di controllo del n° massimo di SMS disponibili [minuti]"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label179
        Me.Label179.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label179.ForeColor = System.Drawing.Color.Black
        Me.Label179.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label179.Location = New System.Drawing.Point(5, 2)
        Me.Label179.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(251, 313)
        Me.Label179.TabIndex = 390
        Me.Label179.Text = resources.GetString("Label179.Text")
        Me.Label179.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label40
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label40.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label40.Location = New System.Drawing.Point(10, 82)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(206, 13)
        Me.Label40.TabIndex = 379
        Me.Label40.Text = "Massima durata scambio dati [sec]"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label38
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label38.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label38.Location = New System.Drawing.Point(10, 62)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(266, 13)
        Me.Label38.TabIndex = 378
        Me.Label38.Text = "Durata connessione senza scambio dati [sec]"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label37
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label37.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label37.Location = New System.Drawing.Point(10, 42)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(177, 13)
        Me.Label37.TabIndex = 377
        Me.Label37.Text = "Massima attesa risposta [sec]"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label36
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label36.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label36.Location = New System.Drawing.Point(10, 21)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(246, 13)
        Me.Label36.TabIndex = 376
        Me.Label36.Text = "Attesa prima di ripetere la chiamata [sec]"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtPhone2
        Me.txtPhone2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtPhone2.Location = New System.Drawing.Point(42, 561)
        Me.txtPhone2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPhone2.MaxLength = 24
        Me.txtPhone2.Name = "txtPhone2"
        Me.txtPhone2.Size = New System.Drawing.Size(114, 22)
        Me.txtPhone2.TabIndex = 353
        Me.txtPhone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtPhone4
        Me.txtPhone4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtPhone4.Location = New System.Drawing.Point(42, 603)
        Me.txtPhone4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPhone4.MaxLength = 24
        Me.txtPhone4.Name = "txtPhone4"
        Me.txtPhone4.Size = New System.Drawing.Size(114, 22)
        Me.txtPhone4.TabIndex = 355
        Me.txtPhone4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtPhone3
        Me.txtPhone3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtPhone3.Location = New System.Drawing.Point(42, 582)
        Me.txtPhone3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPhone3.MaxLength = 24
        Me.txtPhone3.Name = "txtPhone3"
        Me.txtPhone3.Size = New System.Drawing.Size(114, 22)
        Me.txtPhone3.TabIndex = 354
        Me.txtPhone3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'chkOnlyFromRubrica
        Me.chkOnlyFromRubrica.BackColor = System.Drawing.Color.Transparent
        Me.chkOnlyFromRubrica.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOnlyFromRubrica.ForeColor = System.Drawing.Color.MediumBlue
        Me.chkOnlyFromRubrica.Location = New System.Drawing.Point(297, 564)
        Me.chkOnlyFromRubrica.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkOnlyFromRubrica.Name = "chkOnlyFromRubrica"
        Me.chkOnlyFromRubrica.Size = New System.Drawing.Size(186, 49)
        Me.chkOnlyFromRubrica.TabIndex = 368
        Me.chkOnlyFromRubrica.Text = "Accetta squilli di sollecito " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "solo da numeri in Rubrica"
        Me.chkOnlyFromRubrica.UseVisualStyleBackColor = False
        'chkSms4
        Me.chkSms4.AutoSize = True
        Me.chkSms4.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSms4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.chkSms4.Location = New System.Drawing.Point(164, 606)
        Me.chkSms4.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSms4.Name = "chkSms4"
        Me.chkSms4.Size = New System.Drawing.Size(51, 17)
        Me.chkSms4.TabIndex = 365
        Me.chkSms4.Text = "Sms"
        Me.chkSms4.UseVisualStyleBackColor = True
        'chkSms3
        Me.chkSms3.AutoSize = True
        Me.chkSms3.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSms3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.chkSms3.Location = New System.Drawing.Point(164, 587)
        Me.chkSms3.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSms3.Name = "chkSms3"
        Me.chkSms3.Size = New System.Drawing.Size(51, 17)
        Me.chkSms3.TabIndex = 362
        Me.chkSms3.Text = "Sms"
        Me.chkSms3.UseVisualStyleBackColor = True
        'chkSms2
        Me.chkSms2.AutoSize = True
        Me.chkSms2.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSms2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.chkSms2.Location = New System.Drawing.Point(164, 565)
        Me.chkSms2.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSms2.Name = "chkSms2"
        Me.chkSms2.Size = New System.Drawing.Size(51, 17)
        Me.chkSms2.TabIndex = 359
        Me.chkSms2.Text = "Sms"
        Me.chkSms2.UseVisualStyleBackColor = True
        'chkSms1
        Me.chkSms1.AutoSize = True
        Me.chkSms1.BackColor = System.Drawing.Color.Transparent
        Me.chkSms1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSms1.ForeColor = System.Drawing.Color.MediumBlue
        Me.chkSms1.Location = New System.Drawing.Point(568, 28)
        Me.chkSms1.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSms1.Name = "chkSms1"
        Me.chkSms1.Size = New System.Drawing.Size(94, 20)
        Me.chkSms1.TabIndex = 356
        Me.chkSms1.Text = "Abilita Sms"
        Me.chkSms1.UseVisualStyleBackColor = False
        'Panel12
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel12.Controls.Add(Me.Label115)
        Me.Panel12.Controls.Add(Me.txtSms30g)
        Me.Panel12.Controls.Add(Me.txtSms24h)
        Me.Panel12.Controls.Add(Me.txtSms4h)
        Me.Panel12.Controls.Add(Me.Label116)
        Me.Panel12.Controls.Add(Me.Label117)
        Me.Panel12.Controls.Add(Me.Label118)
        Me.Panel12.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel12.Location = New System.Drawing.Point(13, 221)
        Me.Panel12.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(928, 63)
        Me.Panel12.TabIndex = 362
        'Label115
        Me.Label115.BackColor = System.Drawing.Color.Transparent
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label115.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label115.Location = New System.Drawing.Point(11, 6)
        Me.Label115.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(195, 46)
        Me.Label115.TabIndex = 314
        Me.Label115.Text = "Limite al numero di SMS trasmessi agli Utenti"
        Me.Label115.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtSms30g
        Me.txtSms30g.BackColor = System.Drawing.Color.White
        Me.txtSms30g.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSms30g.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtSms30g.Location = New System.Drawing.Point(710, 29)
        Me.txtSms30g.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSms30g.MaxLength = 3
        Me.txtSms30g.Name = "txtSms30g"
        Me.txtSms30g.Size = New System.Drawing.Size(148, 22)
        Me.txtSms30g.TabIndex = 313
        Me.txtSms30g.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtSms24h
        Me.txtSms24h.BackColor = System.Drawing.Color.White
        Me.txtSms24h.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSms24h.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtSms24h.Location = New System.Drawing.Point(483, 29)
        Me.txtSms24h.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSms24h.MaxLength = 2
        Me.txtSms24h.Name = "txtSms24h"
        Me.txtSms24h.Size = New System.Drawing.Size(148, 22)
        Me.txtSms24h.TabIndex = 311
        Me.txtSms24h.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtSms4h
        Me.txtSms4h.BackColor = System.Drawing.Color.White
        Me.txtSms4h.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSms4h.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtSms4h.Location = New System.Drawing.Point(258, 29)
        Me.txtSms4h.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSms4h.MaxLength = 2
        Me.txtSms4h.Name = "txtSms4h"
        Me.txtSms4h.Size = New System.Drawing.Size(148, 22)
        Me.txtSms4h.TabIndex = 309
        Me.txtSms4h.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label116
        Me.Label116.AutoSize = True
        Me.Label116.BackColor = System.Drawing.Color.Transparent
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label116.Location = New System.Drawing.Point(708, 8)
        Me.Label116.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(169, 15)
        Me.Label116.TabIndex = 312
        Me.Label116.Text = "N° massimo SMS in 30 giorni"
        Me.Label116.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label117
        Me.Label117.AutoSize = True
        Me.Label117.BackColor = System.Drawing.Color.Transparent
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label117.Location = New System.Drawing.Point(481, 8)
        Me.Label117.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(156, 15)
        Me.Label117.TabIndex = 310
        Me.Label117.Text = "N° massimo SMS in 24 ore"
        Me.Label117.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label118
        Me.Label118.AutoSize = True
        Me.Label118.BackColor = System.Drawing.Color.Transparent
        Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label118.Location = New System.Drawing.Point(256, 8)
        Me.Label118.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(149, 15)
        Me.Label118.TabIndex = 308
        Me.Label118.Text = "N° massimo SMS in 4 ore"
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtPhoneUser
        Me.txtPhoneUser.BackColor = System.Drawing.Color.White
        Me.txtPhoneUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhoneUser.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtPhoneUser.Location = New System.Drawing.Point(96, 81)
        Me.txtPhoneUser.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPhoneUser.Name = "txtPhoneUser"
        Me.txtPhoneUser.Size = New System.Drawing.Size(252, 24)
        Me.txtPhoneUser.TabIndex = 313
        Me.txtPhoneUser.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Panel13
        Me.Panel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.Panel13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel13.Controls.Add(Me.Label119)
        Me.Panel13.Controls.Add(Me.PictureBox2)
        Me.Panel13.Controls.Add(Me.txtCreditText)
        Me.Panel13.Controls.Add(Me.txtGestore)
        Me.Panel13.Controls.Add(Me.txtNumDay)
        Me.Panel13.Controls.Add(Me.Label120)
        Me.Panel13.Controls.Add(Me.Label121)
        Me.Panel13.Controls.Add(Me.Label122)
        Me.Panel13.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel13.Location = New System.Drawing.Point(13, 291)
        Me.Panel13.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(928, 109)
        Me.Panel13.TabIndex = 361
        'Label119
        Me.Label119.BackColor = System.Drawing.Color.Transparent
        Me.Label119.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label119.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label119.Location = New System.Drawing.Point(71, 2)
        Me.Label119.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(251, 99)
        Me.Label119.TabIndex = 93
        Me.Label119.Text = "Richiesta periodica del credito residuo (Solo per SIM  ricaricabili che dispongono" &
    " di questo servizio in modo compatibile all'implementazione del firmware di bord" &
    "o)"
        Me.Label119.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'PictureBox2
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox2.Location = New System.Drawing.Point(0, 21)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(61, 59)
        Me.PictureBox2.TabIndex = 298
        Me.PictureBox2.TabStop = False
        'txtCreditText
        Me.txtCreditText.BackColor = System.Drawing.Color.White
        Me.txtCreditText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCreditText.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtCreditText.Location = New System.Drawing.Point(562, 67)
        Me.txtCreditText.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCreditText.MaxLength = 150
        Me.txtCreditText.Name = "txtCreditText"
        Me.txtCreditText.Size = New System.Drawing.Size(279, 22)
        Me.txtCreditText.TabIndex = 297
        Me.txtCreditText.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtGestore
        Me.txtGestore.BackColor = System.Drawing.Color.White
        Me.txtGestore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGestore.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtGestore.Location = New System.Drawing.Point(562, 41)
        Me.txtGestore.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGestore.MaxLength = 24
        Me.txtGestore.Name = "txtGestore"
        Me.txtGestore.Size = New System.Drawing.Size(216, 22)
        Me.txtGestore.TabIndex = 296
        Me.txtGestore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtNumDay
        Me.txtNumDay.BackColor = System.Drawing.Color.White
        Me.txtNumDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumDay.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtNumDay.Location = New System.Drawing.Point(562, 15)
        Me.txtNumDay.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNumDay.MaxLength = 3
        Me.txtNumDay.Name = "txtNumDay"
        Me.txtNumDay.Size = New System.Drawing.Size(92, 22)
        Me.txtNumDay.TabIndex = 295
        Me.txtNumDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label120
        Me.Label120.AutoSize = True
        Me.Label120.BackColor = System.Drawing.Color.Transparent
        Me.Label120.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label120.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label120.Location = New System.Drawing.Point(343, 74)
        Me.Label120.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(142, 16)
        Me.Label120.TabIndex = 96
        Me.Label120.Text = "Testo SMS di richiesta"
        Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label121
        Me.Label121.AutoSize = True
        Me.Label121.BackColor = System.Drawing.Color.Transparent
        Me.Label121.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label121.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label121.Location = New System.Drawing.Point(343, 47)
        Me.Label121.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(130, 16)
        Me.Label121.TabIndex = 95
        Me.Label121.Text = "N° Telefono Gestore"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label122
        Me.Label122.AutoSize = True
        Me.Label122.BackColor = System.Drawing.Color.Transparent
        Me.Label122.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label122.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label122.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label122.Location = New System.Drawing.Point(343, nLabelMix)
        Me.Label122.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(169, 16)
        Me.Label122.TabIndex = 94
        Me.Label122.Text = "Periodicità richiesta [giorni]"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label128
        Me.Label128.AutoSize = True
        Me.Label128.BackColor = System.Drawing.Color.Transparent
        Me.Label128.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label128.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label128.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label128.Location = New System.Drawing.Point(9, 55)
        Me.Label128.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(47, 16)
        Me.Label128.TabIndex = 351
        Me.Label128.Text = "Utente"
        Me.Label128.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'btnClearPwdUser
        Me.btnClearPwdUser.BackColor = System.Drawing.Color.LightGray
        Me.btnClearPwdUser.FlatAppearance.BorderColor = System.Drawing.Color.Brown
        Me.btnClearPwdUser.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.btnClearPwdUser.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkKhaki
        Me.btnClearPwdUser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearPwdUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearPwdUser.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnClearPwdUser.Image = CType(resources.GetObject("btnClearPwdUser.Image"), System.Drawing.Image)
        Me.btnClearPwdUser.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearPwdUser.Location = New System.Drawing.Point(273, 222)
        Me.btnClearPwdUser.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnClearPwdUser.Name = "btnClearPwdUser"
        Me.btnClearPwdUser.Size = New System.Drawing.Size(173, 46)
        Me.btnClearPwdUser.TabIndex = 63
        Me.btnClearPwdUser.Text = "Cancella tutte le " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Password Utente"
        Me.btnClearPwdUser.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClearPwdUser.UseVisualStyleBackColor = False
        'gbxUserOption
        Me.gbxUserOption.Controls.Add(Me.chkUser5)
        Me.gbxUserOption.Controls.Add(Me.chkUser6)
        Me.gbxUserOption.Controls.Add(Me.chkUser7)
        Me.gbxUserOption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxUserOption.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbxUserOption.Location = New System.Drawing.Point(13, 91)
        Me.gbxUserOption.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gbxUserOption.Name = "gbxUserOption"
        Me.gbxUserOption.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gbxUserOption.Size = New System.Drawing.Size(433, 56)
        Me.gbxUserOption.TabIndex = 68
        Me.gbxUserOption.TabStop = False
        Me.gbxUserOption.Text = "Opzioni Telecomando"
        'chkUser5
        Me.chkUser5.AutoSize = True
        Me.chkUser5.BackColor = System.Drawing.Color.Transparent
        Me.chkUser5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUser5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkUser5.Location = New System.Drawing.Point(6, 25)
        Me.chkUser5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkUser5.Name = "chkUser5"
        Me.chkUser5.Size = New System.Drawing.Size(130, 20)
        Me.chkUser5.TabIndex = 7
        Me.chkUser5.Text = "Comando Area A"
        Me.chkUser5.UseVisualStyleBackColor = False
        'chkUser6
        Me.chkUser6.AutoSize = True
        Me.chkUser6.BackColor = System.Drawing.Color.Transparent
        Me.chkUser6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUser6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkUser6.Location = New System.Drawing.Point(150, 24)
        Me.chkUser6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkUser6.Name = "chkUser6"
        Me.chkUser6.Size = New System.Drawing.Size(130, 20)
        Me.chkUser6.TabIndex = 8
        Me.chkUser6.Text = "Comando Area B"
        Me.chkUser6.UseVisualStyleBackColor = False
        'chkUser7
        Me.chkUser7.AutoSize = True
        Me.chkUser7.BackColor = System.Drawing.Color.Transparent
        Me.chkUser7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUser7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkUser7.Location = New System.Drawing.Point(291, 23)
        Me.chkUser7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkUser7.Name = "chkUser7"
        Me.chkUser7.Size = New System.Drawing.Size(130, 20)
        Me.chkUser7.TabIndex = 9
        Me.chkUser7.Text = "Comando Area C"
        Me.chkUser7.UseVisualStyleBackColor = False
        'chkUser4
        Me.chkUser4.AutoSize = True
        Me.chkUser4.BackColor = System.Drawing.Color.Transparent
        Me.chkUser4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUser4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkUser4.Location = New System.Drawing.Point(10, 61)
        Me.chkUser4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkUser4.Name = "chkUser4"
        Me.chkUser4.Size = New System.Drawing.Size(151, 20)
        Me.chkUser4.TabIndex = 6
        Me.chkUser4.Text = "Attiva Sirena Esterna"
        Me.chkUser4.UseVisualStyleBackColor = False
        'chkUser3
        Me.chkUser3.AutoSize = True
        Me.chkUser3.BackColor = System.Drawing.Color.Transparent
        Me.chkUser3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUser3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkUser3.Location = New System.Drawing.Point(10, 40)
        Me.chkUser3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkUser3.Name = "chkUser3"
        Me.chkUser3.Size = New System.Drawing.Size(145, 20)
        Me.chkUser3.TabIndex = 5
        Me.chkUser3.Text = "Attiva Sirena Interna"
        Me.chkUser3.UseVisualStyleBackColor = False
        'chkUser2
        Me.chkUser2.AutoSize = True
        Me.chkUser2.BackColor = System.Drawing.Color.Transparent
        Me.chkUser2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUser2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkUser2.Location = New System.Drawing.Point(10, nLabelMix)
        Me.chkUser2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkUser2.Name = "chkUser2"
        Me.chkUser2.Size = New System.Drawing.Size(99, 20)
        Me.chkUser2.TabIndex = 4
        Me.chkUser2.Text = "Attiva Relay"
        Me.chkUser2.UseVisualStyleBackColor = False
        'chkUser8
        Me.chkUser8.AutoSize = True
        Me.chkUser8.BackColor = System.Drawing.Color.Transparent
        Me.chkUser8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUser8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkUser8.Location = New System.Drawing.Point(13, 196)
        Me.chkUser8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkUser8.Name = "chkUser8"
        Me.chkUser8.Size = New System.Drawing.Size(366, 20)
        Me.chkUser8.TabIndex = 10
        Me.chkUser8.Text = "Password Utente abilitata al Comando Impianto con SMS"
        Me.chkUser8.UseVisualStyleBackColor = False
        'chkUser1
        Me.chkUser1.AutoSize = True
        Me.chkUser1.BackColor = System.Drawing.Color.Transparent
        Me.chkUser1.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUser1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkUser1.Location = New System.Drawing.Point(17, 23)
        Me.chkUser1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkUser1.Name = "chkUser1"
        Me.chkUser1.Size = New System.Drawing.Size(228, 17)
        Me.chkUser1.TabIndex = 3
        Me.chkUser1.Text = "Pulsante Panico di Tastiera Abilitato"
        Me.chkUser1.UseVisualStyleBackColor = False
        'chkUser9
        Me.chkUser9.AutoSize = True
        Me.chkUser9.BackColor = System.Drawing.Color.Transparent
        Me.chkUser9.Enabled = False
        Me.chkUser9.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUser9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkUser9.Location = New System.Drawing.Point(17, 44)
        Me.chkUser9.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkUser9.Name = "chkUser9"
        Me.chkUser9.Size = New System.Drawing.Size(153, 17)
        Me.chkUser9.TabIndex = 11
        Me.chkUser9.Text = "Utente di tipo MASTER"
        Me.chkUser9.UseVisualStyleBackColor = False
        'cboNbrUser
        Me.cboNbrUser.BackColor = System.Drawing.Color.White
        Me.cboNbrUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNbrUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNbrUser.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboNbrUser.FormattingEnabled = True
        Me.cboNbrUser.Location = New System.Drawing.Point(66, 51)
        Me.cboNbrUser.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboNbrUser.Name = "cboNbrUser"
        Me.cboNbrUser.Size = New System.Drawing.Size(56, 24)
        Me.cboNbrUser.TabIndex = 60
        'lblPassword
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassword.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblPassword.Location = New System.Drawing.Point(10, 170)
        Me.lblPassword.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(110, 16)
        Me.lblPassword.TabIndex = 66
        Me.lblPassword.Text = "Password Utente"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblName
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblName.Location = New System.Drawing.Point(10, 237)
        Me.lblName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(45, 16)
        Me.lblName.TabIndex = 65
        Me.lblName.Text = "Nome"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblNumberUser
        Me.lblNumberUser.AutoSize = True
        Me.lblNumberUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumberUser.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblNumberUser.Location = New System.Drawing.Point(nLabelZone, nlblOut)
        Me.lblNumberUser.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNumberUser.Name = "lblNumberUser"
        Me.lblNumberUser.Size = New System.Drawing.Size(47, 16)
        Me.lblNumberUser.TabIndex = nLabelZone
        Me.lblNumberUser.Text = "Utente"
        Me.lblNumberUser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'pnlTest
        Me.pnlTest.BackColor = System.Drawing.Color.White
        Me.pnlTest.Controls.Add(Me.Label88)
        Me.pnlTest.Controls.Add(Me.lblposTstO)
        Me.pnlTest.Controls.Add(Me.Panel11)
        Me.pnlTest.Controls.Add(Me.Panel7)
        Me.pnlTest.Controls.Add(Me.Panel4)
        Me.pnlTest.Controls.Add(Me.Panel16)
        Me.pnlTest.Controls.Add(Me.Panel5)
        Me.pnlTest.Controls.Add(Me.pnlSirene)
        Me.pnlTest.Controls.Add(Me.pnlOut)
        Me.pnlTest.Controls.Add(Me.pnlComandoAree)
        Me.pnlTest.ForeColor = System.Drawing.Color.RoyalBlue
        Me.pnlTest.Location = New System.Drawing.Point(1, 1)
        Me.pnlTest.Name = "pnlTest"
        Me.pnlTest.Size = New System.Drawing.Size(964, 413)
        Me.pnlTest.TabIndex = 787
        'Label88
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label88.Location = New System.Drawing.Point(3, 61)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(188, 30)
        Me.Label88.TabIndex = 879
        Me.Label88.Text = "Al primo aggancio creare una" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "variazione di aggiornamento stati"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblposTstO
        Me.lblposTstO.BackColor = System.Drawing.Color.YellowGreen
        Me.lblposTstO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblposTstO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblposTstO.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblposTstO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.lblposTstO.Location = New System.Drawing.Point(458, 174)
        Me.lblposTstO.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblposTstO.Name = "lblposTstO"
        Me.lblposTstO.Size = New System.Drawing.Size(10, 9)
        Me.lblposTstO.TabIndex = 834
        Me.lblposTstO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblposTstO.Visible = False
        'Panel11
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel11.Location = New System.Drawing.Point(772, 95)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(182, 73)
        Me.Panel11.TabIndex = 788
        'Panel7
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Controls.Add(Me.Label1)
        Me.Panel7.Controls.Add(Me.Label151)
        Me.Panel7.Controls.Add(Me.Label154)
        Me.Panel7.Controls.Add(Me.LabelC)
        Me.Panel7.Controls.Add(Me.Label149)
        Me.Panel7.Controls.Add(Me.LabelA)
        Me.Panel7.Controls.Add(Me.LabelB)
        Me.Panel7.Controls.Add(Me.Label155)
        Me.Panel7.Controls.Add(Me.Label150)
        Me.Panel7.Controls.Add(Me.Label148)
        Me.Panel7.Location = New System.Drawing.Point(197, 1)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(255, 85)
        Me.Panel7.TabIndex = 833
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(144, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 15)
        Me.Label1.TabIndex = 828
        Me.Label1.Text = "Inserita"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label151
        Me.Label151.AutoSize = True
        Me.Label151.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label151.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label151.Location = New System.Drawing.Point(2, 2)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(94, 16)
        Me.Label151.TabIndex = 829
        Me.Label151.Text = "STATO AREE"
        Me.Label151.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label154
        Me.Label154.AutoSize = True
        Me.Label154.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label154.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label154.Location = New System.Drawing.Point(144, 11)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(92, 15)
        Me.Label154.TabIndex = 831
        Me.Label154.Text = "Non Aggiornata"
        Me.Label154.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'LabelC
        Me.LabelC.BackColor = System.Drawing.Color.Gray
        Me.LabelC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LabelC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.LabelC.Location = New System.Drawing.Point(77, 30)
        Me.LabelC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelC.Name = "LabelC"
        Me.LabelC.Size = New System.Drawing.Size(24, 22)
        Me.LabelC.TabIndex = 684
        Me.LabelC.Text = "C"
        Me.LabelC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label149
        Me.Label149.BackColor = System.Drawing.Color.Red
        Me.Label149.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label149.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label149.ForeColor = System.Drawing.Color.White
        Me.Label149.Location = New System.Drawing.Point(126, 55)
        Me.Label149.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(17, 16)
        Me.Label149.TabIndex = 826
        Me.Label149.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LabelA
        Me.LabelA.BackColor = System.Drawing.Color.Gray
        Me.LabelA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LabelA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.LabelA.Location = New System.Drawing.Point(11, 30)
        Me.LabelA.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelA.Name = "LabelA"
        Me.LabelA.Size = New System.Drawing.Size(24, 22)
        Me.LabelA.TabIndex = 682
        Me.LabelA.Text = "A"
        Me.LabelA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LabelB
        Me.LabelB.BackColor = System.Drawing.Color.Gray
        Me.LabelB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LabelB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.LabelB.Location = New System.Drawing.Point(44, 30)
        Me.LabelB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelB.Name = "LabelB"
        Me.LabelB.Size = New System.Drawing.Size(24, 22)
        Me.LabelB.TabIndex = 683
        Me.LabelB.Text = "B"
        Me.LabelB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label155
        Me.Label155.BackColor = System.Drawing.Color.Gray
        Me.Label155.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label155.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label155.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label155.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label155.Location = New System.Drawing.Point(126, 12)
        Me.Label155.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(17, 16)
        Me.Label155.TabIndex = 830
        Me.Label155.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label150
        Me.Label150.BackColor = System.Drawing.Color.YellowGreen
        Me.Label150.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label150.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label150.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label150.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label150.Location = New System.Drawing.Point(126, 34)
        Me.Label150.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(17, 16)
        Me.Label150.TabIndex = 825
        Me.Label150.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label148
        Me.Label148.AutoSize = True
        Me.Label148.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label148.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label148.Location = New System.Drawing.Point(144, 33)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(65, 15)
        Me.Label148.TabIndex = 827
        Me.Label148.Text = "Disinserita"
        Me.Label148.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Panel4
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.btnGlobal)
        Me.Panel4.Location = New System.Drawing.Point(3, 1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(188, 58)
        Me.Panel4.TabIndex = 832
        'Panel16
        Me.Panel16.BackColor = System.Drawing.Color.White
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel16.Controls.Add(Me.lblSIGNAL)
        Me.Panel16.Controls.Add(Me.lblGPRS)
        Me.Panel16.Controls.Add(Me.lblLAN)
        Me.Panel16.Controls.Add(Me.lblACFilter)
        Me.Panel16.Controls.Add(Me.lblSOS)
        Me.Panel16.Controls.Add(Me.Label60)
        Me.Panel16.Controls.Add(Me.lblAC)
        Me.Panel16.Controls.Add(Me.lblBatt)
        Me.Panel16.Controls.Add(Me.lblTamper)
        Me.Panel16.Location = New System.Drawing.Point(458, 1)
        Me.Panel16.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(497, 85)
        Me.Panel16.TabIndex = 805
        'Label60
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label60.Location = New System.Drawing.Point(6, 2)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(175, 16)
        Me.Label60.TabIndex = 687
        Me.Label60.Text = "DIAGNOSTICA GENERALE"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Panel5
        Me.Panel5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.btnExclude)
        Me.Panel5.Controls.Add(Me.btnViewID3)
        Me.Panel5.Controls.Add(Me.Label84)
        Me.Panel5.Controls.Add(Me.Label85)
        Me.Panel5.Controls.Add(Me.Label45)
        Me.Panel5.Controls.Add(Me.Label90)
        Me.Panel5.Controls.Add(Me.Label59)
        Me.Panel5.Controls.Add(Me.Label61)
        Me.Panel5.Controls.Add(Me.txtNumberZone)
        Me.Panel5.Controls.Add(Me.Label75)
        Me.Panel5.Controls.Add(Me.Label63)
        Me.Panel5.Controls.Add(Me.Label152)
        Me.Panel5.Controls.Add(Me.Label87)
        Me.Panel5.Controls.Add(Me.Label62)
        Me.Panel5.Controls.Add(Me.btnInclude)
        Me.Panel5.Controls.Add(Me.Label69)
        Me.Panel5.Controls.Add(Me.Label93)
        Me.Panel5.Controls.Add(Me.pnlStatusZone)
        Me.Panel5.Location = New System.Drawing.Point(3, 95)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(449, 213)
        Me.Panel5.TabIndex = 403
        'Label84
        Me.Label84.BackColor = System.Drawing.Color.YellowGreen
        Me.Label84.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label84.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label84.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label84.Location = New System.Drawing.Point(309, 70)
        Me.Label84.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(17, 16)
        Me.Label84.TabIndex = 521
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label85
        Me.Label85.BackColor = System.Drawing.Color.Red
        Me.Label85.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label85.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.White
        Me.Label85.Location = New System.Drawing.Point(309, 91)
        Me.Label85.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(17, 16)
        Me.Label85.TabIndex = 522
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label45
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label45.Location = New System.Drawing.Point(329, 71)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(51, 13)
        Me.Label45.TabIndex = 675
        Me.Label45.Text = "Normalità"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label90
        Me.Label90.BackColor = System.Drawing.Color.White
        Me.Label90.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label90.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.ForeColor = System.Drawing.Color.Black
        Me.Label90.Location = New System.Drawing.Point(309, 113)
        Me.Label90.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(17, 16)
        Me.Label90.TabIndex = 525
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label59
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label59.Location = New System.Drawing.Point(9, 180)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(290, 26)
        Me.Label59.TabIndex = 686
        Me.Label59.Text = "Se è stata fatta la Lettura Parametri, con il Click sul pulsante" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "destro si possono vedere gli attributi " &
    "programmati per le zone"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label61
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label61.Location = New System.Drawing.Point(329, 92)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(41, 13)
        Me.Label61.TabIndex = 676
        Me.Label61.Text = "Allarme"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label75
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label75.Location = New System.Drawing.Point(124, 14)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(47, 13)
        Me.Label75.TabIndex = 679
        Me.Label75.Text = "N° Zona"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label63
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label63.Location = New System.Drawing.Point(329, 138)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(58, 13)
        Me.Label63.TabIndex = 678
        Me.Label63.Text = "Disabilitata"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label152
        Me.Label152.AutoSize = True
        Me.Label152.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label152.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label152.Location = New System.Drawing.Point(2, 2)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(94, 16)
        Me.Label152.TabIndex = 687
        Me.Label152.Text = "STATO ZONE"
        Me.Label152.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label87
        Me.Label87.BackColor = System.Drawing.Color.Gold
        Me.Label87.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label87.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label87.Location = New System.Drawing.Point(309, 159)
        Me.Label87.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    End Sub


End Class
