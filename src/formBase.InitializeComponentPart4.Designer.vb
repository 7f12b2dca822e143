Partial Class formBase
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formBase))
        Me.txtPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPassword.MaxLength = 41
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(121, 22)
        Me.txtPassword.TabIndex = 813
        Me.txtPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtPassword, "Max. 40 caratteri")
        Me.txtPassword.Visible = False
        'btnDIAG
        Me.btnDIAG.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnDIAG.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnDIAG.FlatAppearance.BorderSize = 2
        Me.btnDIAG.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnDIAG.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(12, Byte), Integer))
        Me.btnDIAG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDIAG.ForeColor = System.Drawing.Color.FromArgb(0, 0, nLabelZone)
        Me.btnDIAG.Image = CType(resources.GetObject("btnDIAG.Image"), System.Drawing.Image)
        Me.btnDIAG.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDIAG.Location = New System.Drawing.Point(9, 4)
        Me.btnDIAG.Name = "btnDIAG"
        Me.btnDIAG.Size = New System.Drawing.Size(200, 45)
        Me.btnDIAG.TabIndex = 871
        Me.btnDIAG.TabStop = False
        Me.btnDIAG.Text = "LETTURA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "STATO INGRESSI" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "E DIAGNOSTICA"
        Me.btnDIAG.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnDIAG, "Aggiorna Stato Ingressi e Diagnostica")
        Me.btnDIAG.UseVisualStyleBackColor = False
        'lblC1
        Me.lblC1.BackColor = System.Drawing.Color.Gray
        Me.lblC1.Enabled = False
        Me.lblC1.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC1.ForeColor = System.Drawing.Color.White
        Me.lblC1.Image = CType(resources.GetObject("lblC1.Image"), System.Drawing.Image)
        Me.lblC1.Location = New System.Drawing.Point(314, 52)
        Me.lblC1.Name = "lblC1"
        Me.lblC1.Size = New System.Drawing.Size(52, 48)
        Me.lblC1.TabIndex = 875
        Me.lblC1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblC1, "Stato Registrazione")
        'lblC2
        Me.lblC2.BackColor = System.Drawing.Color.Gray
        Me.lblC2.Enabled = False
        Me.lblC2.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC2.ForeColor = System.Drawing.Color.White
        Me.lblC2.Image = CType(resources.GetObject("lblC2.Image"), System.Drawing.Image)
        Me.lblC2.Location = New System.Drawing.Point(314, 2)
        Me.lblC2.Name = "lblC2"
        Me.lblC2.Size = New System.Drawing.Size(52, 48)
        Me.lblC2.TabIndex = 876
        Me.lblC2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblC2, "Stato Registrazione")
        'lblC3
        Me.lblC3.BackColor = System.Drawing.Color.Gray
        Me.lblC3.Enabled = False
        Me.lblC3.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC3.ForeColor = System.Drawing.Color.White
        Me.lblC3.Image = CType(resources.GetObject("lblC3.Image"), System.Drawing.Image)
        Me.lblC3.Location = New System.Drawing.Point(314, 101)
        Me.lblC3.Name = "lblC3"
        Me.lblC3.Size = New System.Drawing.Size(52, 48)
        Me.lblC3.TabIndex = 877
        Me.lblC3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblC3, "Stato Registrazione")
        'lblC4
        Me.lblC4.BackColor = System.Drawing.Color.Gray
        Me.lblC4.Enabled = False
        Me.lblC4.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC4.ForeColor = System.Drawing.Color.White
        Me.lblC4.Image = CType(resources.GetObject("lblC4.Image"), System.Drawing.Image)
        Me.lblC4.Location = New System.Drawing.Point(314, 152)
        Me.lblC4.Name = "lblC4"
        Me.lblC4.Size = New System.Drawing.Size(52, 48)
        Me.lblC4.TabIndex = 878
        Me.lblC4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblC4, "Stato Registrazione")
        'txtPwdUserLight
        Me.txtPwdUserLight.BackColor = System.Drawing.Color.White
        Me.txtPwdUserLight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPwdUserLight.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtPwdUserLight.Location = New System.Drawing.Point(38, 75)
        Me.txtPwdUserLight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPwdUserLight.MaxLength = 5
        Me.txtPwdUserLight.Name = "txtPwdUserLight"
        Me.txtPwdUserLight.Size = New System.Drawing.Size(70, 22)
        Me.txtPwdUserLight.TabIndex = 867
        Me.txtPwdUserLight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtPwdUserLight, "PIN di 5 caratteri")
        'btnAlert
        Me.btnAlert.BackColor = System.Drawing.Color.Red
        Me.btnAlert.BackgroundImage = CType(resources.GetObject("btnAlert.BackgroundImage"), System.Drawing.Image)
        Me.btnAlert.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnAlert.FlatAppearance.BorderColor = System.Drawing.Color.Gold
        Me.btnAlert.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.btnAlert.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.btnAlert.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAlert.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAlert.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnAlert.Location = New System.Drawing.Point(5, 7)
        Me.btnAlert.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnAlert.Name = "btnAlert"
        Me.btnAlert.Size = New System.Drawing.Size(41, 37)
        Me.btnAlert.TabIndex = 872
        Me.btnAlert.Text = " "
        Me.ToolTip1.SetToolTip(Me.btnAlert, "Info su Ingressi Inseritori")
        Me.btnAlert.UseVisualStyleBackColor = False
        Me.btnAlert.Visible = False
        'txtCMMd
        Me.txtCMMd.Enabled = False
        Me.txtCMMd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCMMd.Location = New System.Drawing.Point(135, 37)
        Me.txtCMMd.MaxLength = 3
        Me.txtCMMd.Name = "txtCMMd"
        Me.txtCMMd.Size = New System.Drawing.Size(48, 21)
        Me.txtCMMd.TabIndex = 825
        Me.txtCMMd.Text = "70"
        Me.txtCMMd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCMMd, "Range: 60 .. 250 secondi. Tipico: 60")
        'Label123
        Me.Label123.AutoSize = True
        Me.Label123.BackColor = System.Drawing.Color.Transparent
        Me.Label123.Enabled = False
        Me.Label123.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label123.Location = New System.Drawing.Point(4, 14)
        Me.Label123.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(107, 15)
        Me.Label123.TabIndex = 824
        Me.Label123.Text = "Max. wait ack [ms]"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label123, "Tipico: 7000 ms  [minimo 5000]")
        'txtMaxGsmData
        Me.txtMaxGsmData.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxGsmData.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtMaxGsmData.Location = New System.Drawing.Point(280, 77)
        Me.txtMaxGsmData.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMaxGsmData.MaxLength = 4
        Me.txtMaxGsmData.Name = "txtMaxGsmData"
        Me.txtMaxGsmData.Size = New System.Drawing.Size(nLabelZone, 22)
        Me.txtMaxGsmData.TabIndex = 375
        Me.txtMaxGsmData.Text = "180"
        Me.txtMaxGsmData.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtMaxGsmData, "30 .. 300  secondi")
        'txtNoGsmData
        Me.txtNoGsmData.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoGsmData.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtNoGsmData.Location = New System.Drawing.Point(280, 56)
        Me.txtNoGsmData.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNoGsmData.MaxLength = 2
        Me.txtNoGsmData.Name = "txtNoGsmData"
        Me.txtNoGsmData.Size = New System.Drawing.Size(nLabelZone, 22)
        Me.txtNoGsmData.TabIndex = 374
        Me.txtNoGsmData.Text = "60"
        Me.txtNoGsmData.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtNoGsmData, "20 .. 90 secondi")
        'txtWaitGsmResponse
        Me.txtWaitGsmResponse.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWaitGsmResponse.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtWaitGsmResponse.Location = New System.Drawing.Point(280, 35)
        Me.txtWaitGsmResponse.Margin = New System.Windows.Forms.Padding(4)
        Me.txtWaitGsmResponse.MaxLength = 2
        Me.txtWaitGsmResponse.Name = "txtWaitGsmResponse"
        Me.txtWaitGsmResponse.Size = New System.Drawing.Size(nLabelZone, 22)
        Me.txtWaitGsmResponse.TabIndex = 373
        Me.txtWaitGsmResponse.Text = "20"
        Me.txtWaitGsmResponse.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtWaitGsmResponse, "12...24 secondi")
        'btnLogOff
        Me.btnLogOff.BackColor = System.Drawing.Color.Teal
        Me.btnLogOff.BackgroundImage = CType(resources.GetObject("btnLogOff.BackgroundImage"), System.Drawing.Image)
        Me.btnLogOff.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnLogOff.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnLogOff.FlatAppearance.BorderSize = 0
        Me.btnLogOff.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnLogOff.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnLogOff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLogOff.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogOff.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnLogOff.Location = New System.Drawing.Point(374, 52)
        Me.btnLogOff.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnLogOff.Name = "btnLogOff"
        Me.btnLogOff.Size = New System.Drawing.Size(39, 38)
        Me.btnLogOff.TabIndex = 879
        Me.ToolTip1.SetToolTip(Me.btnLogOff, "Chiudi Monitor")
        Me.btnLogOff.UseVisualStyleBackColor = False
        'pcbSockOff
        Me.pcbSockOff.BackColor = System.Drawing.Color.Transparent
        Me.pcbSockOff.BackgroundImage = CType(resources.GetObject("pcbSockOff.BackgroundImage"), System.Drawing.Image)
        Me.pcbSockOff.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pcbSockOff.Location = New System.Drawing.Point(141, 138)
        Me.pcbSockOff.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pcbSockOff.Name = "pcbSockOff"
        Me.pcbSockOff.Size = New System.Drawing.Size(22, 24)
        Me.pcbSockOff.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pcbSockOff.TabIndex = 875
        Me.pcbSockOff.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pcbSockOff, "Server Chiuso")
        'pcbSockOn
        Me.pcbSockOn.BackColor = System.Drawing.Color.Transparent
        Me.pcbSockOn.BackgroundImage = CType(resources.GetObject("pcbSockOn.BackgroundImage"), System.Drawing.Image)
        Me.pcbSockOn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pcbSockOn.Location = New System.Drawing.Point(141, 138)
        Me.pcbSockOn.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pcbSockOn.Name = "pcbSockOn"
        Me.pcbSockOn.Size = New System.Drawing.Size(22, 24)
        Me.pcbSockOn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pcbSockOn.TabIndex = 876
        Me.pcbSockOn.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pcbSockOn, "Server Aperto")
        'btnLogOn
        Me.btnLogOn.BackColor = System.Drawing.Color.Teal
        Me.btnLogOn.BackgroundImage = CType(resources.GetObject("btnLogOn.BackgroundImage"), System.Drawing.Image)
        Me.btnLogOn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnLogOn.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnLogOn.FlatAppearance.BorderSize = 0
        Me.btnLogOn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnLogOn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnLogOn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLogOn.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogOn.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnLogOn.Location = New System.Drawing.Point(374, 12)
        Me.btnLogOn.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnLogOn.Name = "btnLogOn"
        Me.btnLogOn.Size = New System.Drawing.Size(39, 38)
        Me.btnLogOn.TabIndex = 880
        Me.ToolTip1.SetToolTip(Me.btnLogOn, "Attiva Monitor")
        Me.btnLogOn.UseVisualStyleBackColor = False
        'btnPublicIp
        Me.btnPublicIp.BackColor = System.Drawing.Color.LightGray
        Me.btnPublicIp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnPublicIp.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnPublicIp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnPublicIp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPublicIp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPublicIp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPublicIp.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnPublicIp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPublicIp.Location = New System.Drawing.Point(8, 25)
        Me.btnPublicIp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPublicIp.Name = "btnPublicIp"
        Me.btnPublicIp.Size = New System.Drawing.Size(150, 26)
        Me.btnPublicIp.TabIndex = 809
        Me.btnPublicIp.Text = "Cerca IP Pubblico"
        Me.ToolTip1.SetToolTip(Me.btnPublicIp, "IP per raggiungere il server")
        Me.btnPublicIp.UseVisualStyleBackColor = False
        'btnCloseCom
        Me.btnCloseCom.BackColor = System.Drawing.Color.Gainsboro
        Me.btnCloseCom.FlatAppearance.BorderColor = System.Drawing.Color.MidnightBlue
        Me.btnCloseCom.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnCloseCom.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCloseCom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseCom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseCom.ForeColor = System.Drawing.Color.Navy
        Me.btnCloseCom.Image = CType(resources.GetObject("btnCloseCom.Image"), System.Drawing.Image)
        Me.btnCloseCom.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCloseCom.Location = New System.Drawing.Point(719, 2)
        Me.btnCloseCom.Name = "btnCloseCom"
        Me.btnCloseCom.Size = New System.Drawing.Size(128, 40)
        Me.btnCloseCom.TabIndex = 881
        Me.btnCloseCom.Text = "Chiudi COM" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "e scollega"
        Me.btnCloseCom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnCloseCom, "Eseguire prima di scollegare il cavo o resettare RALRINIA")
        Me.btnCloseCom.UseVisualStyleBackColor = False
        'txtFiltroIOT
        Me.txtFiltroIOT.BackColor = System.Drawing.Color.White
        Me.txtFiltroIOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltroIOT.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtFiltroIOT.Location = New System.Drawing.Point(171, 176)
        Me.txtFiltroIOT.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFiltroIOT.MaxLength = 6
        Me.txtFiltroIOT.Name = "txtFiltroIOT"
        Me.txtFiltroIOT.Size = New System.Drawing.Size(40, 22)
        Me.txtFiltroIOT.TabIndex = 882
        Me.txtFiltroIOT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtFiltroIOT, "1 .. 120 minuti")
        'txtMaxiOTz
        Me.txtMaxiOTz.BackColor = System.Drawing.Color.White
        Me.txtMaxiOTz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxiOTz.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtMaxiOTz.Location = New System.Drawing.Point(171, 210)
        Me.txtMaxiOTz.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMaxiOTz.MaxLength = 4
        Me.txtMaxiOTz.Name = "txtMaxiOTz"
        Me.txtMaxiOTz.Size = New System.Drawing.Size(40, 22)
        Me.txtMaxiOTz.TabIndex = 881
        Me.txtMaxiOTz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtMaxiOTz, "0=no limit, 1 .. 32")
        'btnCheckIoT
        Me.btnCheckIoT.BackColor = System.Drawing.Color.Gainsboro
        Me.btnCheckIoT.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnCheckIoT.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnCheckIoT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCheckIoT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCheckIoT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckIoT.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnCheckIoT.Image = CType(resources.GetObject("btnCheckIoT.Image"), System.Drawing.Image)
        Me.btnCheckIoT.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCheckIoT.Location = New System.Drawing.Point(7, 287)
        Me.btnCheckIoT.Name = "btnCheckIoT"
        Me.btnCheckIoT.Size = New System.Drawing.Size(140, 54)
        Me.btnCheckIoT.TabIndex = 883
        Me.btnCheckIoT.TabStop = False
        Me.btnCheckIoT.Text = "CHECK IoT" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(No Micronet)"
        Me.btnCheckIoT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnCheckIoT, "Attiva il test del modulo radio IoT-UNB")
        Me.btnCheckIoT.UseVisualStyleBackColor = False
        'btnCellScan
        Me.btnCellScan.BackColor = System.Drawing.Color.Gainsboro
        Me.btnCellScan.Enabled = False
        Me.btnCellScan.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnCellScan.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnCellScan.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCellScan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCellScan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCellScan.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnCellScan.Image = CType(resources.GetObject("btnCellScan.Image"), System.Drawing.Image)
        Me.btnCellScan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCellScan.Location = New System.Drawing.Point(7, 346)
        Me.btnCellScan.Name = "btnCellScan"
        Me.btnCellScan.Size = New System.Drawing.Size(140, 54)
        Me.btnCellScan.TabIndex = 808
        Me.btnCellScan.TabStop = False
        Me.btnCellScan.Text = "GSM" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "TEST"
        Me.btnCellScan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnCellScan, "Apri pannello di TEST modem")
        Me.btnCellScan.UseVisualStyleBackColor = False
        'Button2
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Button2.Location = New System.Drawing.Point(148, 359)
        Me.Button2.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(26, 26)
        Me.Button2.TabIndex = 884
        Me.ToolTip1.SetToolTip(Me.Button2, "Info sulla funzione di scansione celle")
        Me.Button2.UseVisualStyleBackColor = False
        'Button5
        Me.Button5.BackColor = System.Drawing.Color.Transparent
        Me.Button5.BackgroundImage = CType(resources.GetObject("Button5.BackgroundImage"), System.Drawing.Image)
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Button5.Location = New System.Drawing.Point(148, 299)
        Me.Button5.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(26, 26)
        Me.Button5.TabIndex = 885
        Me.ToolTip1.SetToolTip(Me.Button5, "Info sulle funzioni di check IoT")
        Me.Button5.UseVisualStyleBackColor = False
        'btnTxNB
        Me.btnTxNB.BackColor = System.Drawing.Color.LightGray
        Me.btnTxNB.BackgroundImage = CType(resources.GetObject("btnTxNB.BackgroundImage"), System.Drawing.Image)
        Me.btnTxNB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnTxNB.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnTxNB.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnTxNB.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnTxNB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTxNB.Font = New System.Drawing.Font("DejaVu Serif Condensed", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTxNB.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnTxNB.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTxNB.Location = New System.Drawing.Point(7, 75)
        Me.btnTxNB.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTxNB.Name = "btnTxNB"
        Me.btnTxNB.Size = New System.Drawing.Size(172, 71)
        Me.btnTxNB.TabIndex = 571
        Me.btnTxNB.Text = "Trasmetti messaggio"
        Me.btnTxNB.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnTxNB, "Trasmetti messaggio di test")
        Me.btnTxNB.UseVisualStyleBackColor = False
        'txtcid
        Me.txtcid.BackColor = System.Drawing.Color.White
        Me.txtcid.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcid.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtcid.Location = New System.Drawing.Point(355, 79)
        Me.txtcid.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcid.MaxLength = 6
        Me.txtcid.Name = "txtcid"
        Me.txtcid.ReadOnly = True
        Me.txtcid.Size = New System.Drawing.Size(90, 24)
        Me.txtcid.TabIndex = 885
        Me.txtcid.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtcid, "Codice Contact-ID, 1...65535")
        'txtidnb
        Me.txtidnb.BackColor = System.Drawing.Color.White
        Me.txtidnb.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtidnb.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtidnb.Location = New System.Drawing.Point(328, 47)
        Me.txtidnb.Margin = New System.Windows.Forms.Padding(4)
        Me.txtidnb.MaxLength = 6
        Me.txtidnb.Name = "txtidnb"
        Me.txtidnb.ReadOnly = True
        Me.txtidnb.Size = New System.Drawing.Size(117, 24)
        Me.txtidnb.TabIndex = 887
        Me.txtidnb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtidnb, "Codice Contact-ID, 1...65535")
        'txtntx
        Me.txtntx.BackColor = System.Drawing.Color.White
        Me.txtntx.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtntx.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtntx.Location = New System.Drawing.Point(393, 112)
        Me.txtntx.Margin = New System.Windows.Forms.Padding(4)
        Me.txtntx.MaxLength = 6
        Me.txtntx.Name = "txtntx"
        Me.txtntx.ReadOnly = True
        Me.txtntx.Size = New System.Drawing.Size(52, 24)
        Me.txtntx.TabIndex = 889
        Me.txtntx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtntx, "1...65535")
        'txtIDPACK
        Me.txtIDPACK.BackColor = System.Drawing.Color.White
        Me.txtIDPACK.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDPACK.ForeColor = System.Drawing.Color.DimGray
        Me.txtIDPACK.Location = New System.Drawing.Point(267, 14)
        Me.txtIDPACK.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIDPACK.MaxLength = 6
        Me.txtIDPACK.Name = "txtIDPACK"
        Me.txtIDPACK.ReadOnly = True
        Me.txtIDPACK.Size = New System.Drawing.Size(178, 24)
        Me.txtIDPACK.TabIndex = 888
        Me.txtIDPACK.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtIDPACK, "Codice PACK del modulo IoT")
        'txtAT
        Me.txtAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAT.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAT.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtAT.Location = New System.Drawing.Point(82, 140)
        Me.txtAT.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAT.MaxLength = nLabelZone
        Me.txtAT.Name = "txtAT"
        Me.txtAT.Size = New System.Drawing.Size(208, 21)
        Me.txtAT.TabIndex = 884
        Me.txtAT.Text = "."
        Me.txtAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtAT, "Comando AT")
        'btk5
        Me.btk5.Enabled = False
        Me.btk5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btk5.Location = New System.Drawing.Point(703, 284)
        Me.btk5.Name = "btk5"
        Me.btk5.Size = New System.Drawing.Size(28, 18)
        Me.btk5.TabIndex = 888
        Me.btk5.Text = "B5"
        Me.ToolTip1.SetToolTip(Me.btk5, "Leggi blocco 5")
        Me.btk5.UseVisualStyleBackColor = True
        'btk4
        Me.btk4.Enabled = False
        Me.btk4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btk4.Location = New System.Drawing.Point(732, 264)
        Me.btk4.Name = "btk4"
        Me.btk4.Size = New System.Drawing.Size(28, 18)
        Me.btk4.TabIndex = 887
        Me.btk4.Text = "B4"
        Me.ToolTip1.SetToolTip(Me.btk4, "Leggi blocco 4")
        Me.btk4.UseVisualStyleBackColor = True
        'btk3
        Me.btk3.Enabled = False
        Me.btk3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btk3.Location = New System.Drawing.Point(703, 264)
        Me.btk3.Name = "btk3"
        Me.btk3.Size = New System.Drawing.Size(28, 18)
        Me.btk3.TabIndex = 886
        Me.btk3.Text = "B3"
        Me.ToolTip1.SetToolTip(Me.btk3, "Leggi blocco 3")
        Me.btk3.UseVisualStyleBackColor = True
        'btk2
        Me.btk2.Enabled = False
        Me.btk2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btk2.Location = New System.Drawing.Point(732, 245)
        Me.btk2.Name = "btk2"
        Me.btk2.Size = New System.Drawing.Size(28, 18)
        Me.btk2.TabIndex = 885
        Me.btk2.Text = "B2"
        Me.ToolTip1.SetToolTip(Me.btk2, "Leggi blocco 2")
        Me.btk2.UseVisualStyleBackColor = True
        'btk1
        Me.btk1.Enabled = False
        Me.btk1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btk1.Location = New System.Drawing.Point(703, 245)
        Me.btk1.Name = "btk1"
        Me.btk1.Size = New System.Drawing.Size(28, 18)
        Me.btk1.TabIndex = 884
        Me.btk1.Text = "B1"
        Me.ToolTip1.SetToolTip(Me.btk1, "Leggi blocco 1")
        Me.btk1.UseVisualStyleBackColor = True
        'Button11
        Me.Button11.Enabled = False
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(732, 284)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(28, 18)
        Me.Button11.TabIndex = 889
        Me.ToolTip1.SetToolTip(Me.Button11, "Leggi blocco 4")
        Me.Button11.UseVisualStyleBackColor = True
        'gpbxSpecial
        Me.gpbxSpecial.Controls.Add(Me.rbconn)
        Me.gpbxSpecial.Controls.Add(Me.rbiliad)
        Me.gpbxSpecial.Controls.Add(Me.rbEsci)
        Me.gpbxSpecial.Controls.Add(Me.rbRESET)
        Me.gpbxSpecial.Controls.Add(Me.rbPOFF)
        Me.gpbxSpecial.Controls.Add(Me.rbCloseLte)
        Me.gpbxSpecial.Controls.Add(Me.rbIP)
        Me.gpbxSpecial.Controls.Add(Me.rbOPENLTE)
        Me.gpbxSpecial.Controls.Add(Me.rbBande)
        Me.gpbxSpecial.Controls.Add(Me.rbCereg)
        Me.gpbxSpecial.Controls.Add(Me.btnAT)
        Me.gpbxSpecial.Controls.Add(Me.rbRssi)
        Me.gpbxSpecial.Controls.Add(Me.rbGprs)
        Me.gpbxSpecial.Controls.Add(Me.rbLCops)
        Me.gpbxSpecial.Controls.Add(Me.btnCSQ)
        Me.gpbxSpecial.Controls.Add(Me.rbVodafone)
        Me.gpbxSpecial.Controls.Add(Me.rbWind)
        Me.gpbxSpecial.Controls.Add(Me.txtAT)
        Me.gpbxSpecial.Controls.Add(Me.rbTim)
        Me.gpbxSpecial.Controls.Add(Me.rbCops)
        Me.gpbxSpecial.Controls.Add(Me.rbReg)
        Me.gpbxSpecial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpbxSpecial.ForeColor = System.Drawing.Color.MidnightBlue
        Me.gpbxSpecial.Location = New System.Drawing.Point(4, 181)
        Me.gpbxSpecial.Name = "gpbxSpecial"
        Me.gpbxSpecial.Size = New System.Drawing.Size(299, 169)
        Me.gpbxSpecial.TabIndex = 894
        Me.gpbxSpecial.TabStop = False
        Me.ToolTip1.SetToolTip(Me.gpbxSpecial, "Scheda con SIM in local")
        'rbconn
        Me.rbconn.AutoSize = True
        Me.rbconn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbconn.ForeColor = System.Drawing.Color.MidnightBlue
        Me.rbconn.Location = New System.Drawing.Point(222, 72)
        Me.rbconn.Name = "rbconn"
        Me.rbconn.Size = New System.Drawing.Size(79, 17)
        Me.rbconn.TabIndex = 906
        Me.rbconn.TabStop = True
        Me.rbconn.Text = "Close Conn"
        Me.rbconn.UseVisualStyleBackColor = True
        'rbiliad
        Me.rbiliad.AutoSize = True
        Me.rbiliad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbiliad.ForeColor = System.Drawing.Color.MidnightBlue
        Me.rbiliad.Location = New System.Drawing.Point(222, 31)
        Me.rbiliad.Name = "rbiliad"
        Me.rbiliad.Size = New System.Drawing.Size(62, 17)
        Me.rbiliad.TabIndex = 898
        Me.rbiliad.TabStop = True
        Me.rbiliad.Text = "Iliad(50)"
        Me.rbiliad.UseVisualStyleBackColor = True
        'rbEsci
        Me.rbEsci.AutoSize = True
        Me.rbEsci.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbEsci.ForeColor = System.Drawing.Color.MidnightBlue
        Me.rbEsci.Location = New System.Drawing.Point(145, 52)
        Me.rbEsci.Name = "rbEsci"
        Me.rbEsci.Size = New System.Drawing.Size(63, 17)
        Me.rbEsci.TabIndex = 904
        Me.rbEsci.TabStop = True
        Me.rbEsci.Text = "Out rete"
        Me.rbEsci.UseVisualStyleBackColor = True
        'rbRESET
        Me.rbRESET.AutoSize = True
        Me.rbRESET.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRESET.ForeColor = System.Drawing.Color.MidnightBlue
        Me.rbRESET.Location = New System.Drawing.Point(145, 92)
        Me.rbRESET.Name = "rbRESET"
        Me.rbRESET.Size = New System.Drawing.Size(61, 17)
        Me.rbRESET.TabIndex = 904
        Me.rbRESET.TabStop = True
        Me.rbRESET.Text = "RESET"
        Me.rbRESET.UseVisualStyleBackColor = True
        'rbPOFF
        Me.rbPOFF.AutoSize = True
        Me.rbPOFF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPOFF.ForeColor = System.Drawing.Color.MidnightBlue
        Me.rbPOFF.Location = New System.Drawing.Point(76, 92)
        Me.rbPOFF.Name = "rbPOFF"
        Me.rbPOFF.Size = New System.Drawing.Size(52, 17)
        Me.rbPOFF.TabIndex = 905
        Me.rbPOFF.TabStop = True
        Me.rbPOFF.Text = "POFF"
        Me.rbPOFF.UseVisualStyleBackColor = True
        'rbCloseLte
        Me.rbCloseLte.AutoSize = True
        Me.rbCloseLte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCloseLte.ForeColor = System.Drawing.Color.MidnightBlue
        Me.rbCloseLte.Location = New System.Drawing.Point(145, 71)
        Me.rbCloseLte.Name = "rbCloseLte"
        Me.rbCloseLte.Size = New System.Drawing.Size(69, 17)
        Me.rbCloseLte.TabIndex = 903
        Me.rbCloseLte.TabStop = True
        Me.rbCloseLte.Text = "Close Lte"
        Me.rbCloseLte.UseVisualStyleBackColor = True
        'rbIP
        Me.rbIP.AutoSize = True
        Me.rbIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbIP.ForeColor = System.Drawing.Color.MidnightBlue
        Me.rbIP.Location = New System.Drawing.Point(76, 72)
        Me.rbIP.Name = "rbIP"
        Me.rbIP.Size = New System.Drawing.Size(53, 17)
        Me.rbIP.TabIndex = 903
        Me.rbIP.TabStop = True
        Me.rbIP.Text = "IP Lte"
        Me.rbIP.UseVisualStyleBackColor = True
        'rbOPENLTE
        Me.rbOPENLTE.AutoSize = True
        Me.rbOPENLTE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOPENLTE.ForeColor = System.Drawing.Color.MidnightBlue
        Me.rbOPENLTE.Location = New System.Drawing.Point(4, 72)
        Me.rbOPENLTE.Name = "rbOPENLTE"
        Me.rbOPENLTE.Size = New System.Drawing.Size(69, 17)
        Me.rbOPENLTE.TabIndex = 902
        Me.rbOPENLTE.TabStop = True
        Me.rbOPENLTE.Text = "Open Lte"
        Me.rbOPENLTE.UseVisualStyleBackColor = True
        'rbBande
        Me.rbBande.AutoSize = True
        Me.rbBande.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbBande.ForeColor = System.Drawing.Color.MidnightBlue
        Me.rbBande.Location = New System.Drawing.Point(222, 52)
        Me.rbBande.Name = "rbBande"
        Me.rbBande.Size = New System.Drawing.Size(74, 17)
        Me.rbBande.TabIndex = 901
        Me.rbBande.TabStop = True
        Me.rbBande.Text = "Bande Lte"
        Me.rbBande.UseVisualStyleBackColor = True
        'rbCereg
        Me.rbCereg.AutoSize = True
        Me.rbCereg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCereg.ForeColor = System.Drawing.Color.MidnightBlue
        Me.rbCereg.Location = New System.Drawing.Point(222, 11)
        Me.rbCereg.Name = "rbCereg"
        Me.rbCereg.Size = New System.Drawing.Size(68, 17)
        Me.rbCereg.TabIndex = 900
        Me.rbCereg.TabStop = True
        Me.rbCereg.Text = "CEREG?"
        Me.rbCereg.UseVisualStyleBackColor = True
        'btnAT
        Me.btnAT.BackColor = System.Drawing.Color.LightGray
        Me.btnAT.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnAT.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.btnAT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkKhaki
        Me.btnAT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAT.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnAT.Location = New System.Drawing.Point(6, 139)
        Me.btnAT.Name = "btnAT"
        Me.btnAT.Size = New System.Drawing.Size(73, 22)
        Me.btnAT.TabIndex = 885
        Me.btnAT.Text = "Tx Testo"
        Me.ToolTip1.SetToolTip(Me.btnAT, "Trasmetti comando scritto")
        Me.btnAT.UseVisualStyleBackColor = False
        'rbRssi
        Me.rbRssi.AutoSize = True
        Me.rbRssi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRssi.ForeColor = System.Drawing.Color.MidnightBlue
        Me.rbRssi.Location = New System.Drawing.Point(4, 52)
        Me.rbRssi.Name = "rbRssi"
        Me.rbRssi.Size = New System.Drawing.Size(nLabelZone, 17)
        Me.rbRssi.TabIndex = 884
        Me.rbRssi.TabStop = True
        Me.rbRssi.Text = "Campo?"
        Me.rbRssi.UseVisualStyleBackColor = True
        'rbGprs
        Me.rbGprs.AutoSize = True
        Me.rbGprs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbGprs.ForeColor = System.Drawing.Color.MidnightBlue
        Me.rbGprs.Location = New System.Drawing.Point(145, 12)
        Me.rbGprs.Name = "rbGprs"
        Me.rbGprs.Size = New System.Drawing.Size(69, 17)
        Me.rbGprs.TabIndex = 899
        Me.rbGprs.TabStop = True
        Me.rbGprs.Text = "CGREG?"
        Me.rbGprs.UseVisualStyleBackColor = True
        'rbLCops
        Me.rbLCops.AutoSize = True
        Me.rbLCops.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbLCops.ForeColor = System.Drawing.Color.MidnightBlue
        Me.rbLCops.Location = New System.Drawing.Point(76, 52)
        Me.rbLCops.Name = "rbLCops"
        Me.rbLCops.Size = New System.Drawing.Size(58, 17)
        Me.rbLCops.TabIndex = 895
        Me.rbLCops.TabStop = True
        Me.rbLCops.Text = "Gestori"
        Me.rbLCops.UseVisualStyleBackColor = True
        'btnCSQ
        Me.btnCSQ.BackColor = System.Drawing.Color.LightGray
        Me.btnCSQ.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnCSQ.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.btnCSQ.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkKhaki
        Me.btnCSQ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCSQ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCSQ.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnCSQ.Location = New System.Drawing.Point(6, 112)
        Me.btnCSQ.Name = "btnCSQ"
        Me.btnCSQ.Size = New System.Drawing.Size(284, 24)
        Me.btnCSQ.TabIndex = 883
        Me.btnCSQ.Text = "Trasmetti Comando Speciale"
        Me.ToolTip1.SetToolTip(Me.btnCSQ, "Trasmetti comando selezionato")
        Me.btnCSQ.UseVisualStyleBackColor = False
        'rbVodafone
        Me.rbVodafone.AutoSize = True
        Me.rbVodafone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbVodafone.ForeColor = System.Drawing.Color.MidnightBlue
        Me.rbVodafone.Location = New System.Drawing.Point(76, 31)
        Me.rbVodafone.Name = "rbVodafone"
        Me.rbVodafone.Size = New System.Drawing.Size(68, 17)
        Me.rbVodafone.TabIndex = 898
        Me.rbVodafone.TabStop = True
        Me.rbVodafone.Text = "Voda(10)"
        Me.rbVodafone.UseVisualStyleBackColor = True
        'rbWind
        Me.rbWind.AutoSize = True
        Me.rbWind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbWind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.rbWind.Location = New System.Drawing.Point(145, 31)
        Me.rbWind.Name = "rbWind"
        Me.rbWind.Size = New System.Drawing.Size(68, 17)
        Me.rbWind.TabIndex = 897
        Me.rbWind.TabStop = True
        Me.rbWind.Text = "Wind(88)"
        Me.rbWind.UseVisualStyleBackColor = True
        'rbTim
        Me.rbTim.AutoSize = True
        Me.rbTim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTim.ForeColor = System.Drawing.Color.MidnightBlue
        Me.rbTim.Location = New System.Drawing.Point(4, nlblOut)
        Me.rbTim.Name = "rbTim"
        Me.rbTim.Size = New System.Drawing.Size(60, 17)
        Me.rbTim.TabIndex = 896
        Me.rbTim.TabStop = True
        Me.rbTim.Text = "Tim(01)"
        Me.rbTim.UseVisualStyleBackColor = True
        'rbCops
        Me.rbCops.AutoSize = True
        Me.rbCops.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCops.ForeColor = System.Drawing.Color.MidnightBlue
        Me.rbCops.Location = New System.Drawing.Point(4, 12)
        Me.rbCops.Name = "rbCops"
        Me.rbCops.Size = New System.Drawing.Size(68, 17)
        Me.rbCops.TabIndex = 894
        Me.rbCops.TabStop = True
        Me.rbCops.Text = "Gestore?"
        Me.rbCops.UseVisualStyleBackColor = True
        'rbReg
        Me.rbReg.AutoSize = True
        Me.rbReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbReg.ForeColor = System.Drawing.Color.MidnightBlue
        Me.rbReg.Location = New System.Drawing.Point(76, 12)
        Me.rbReg.Name = "rbReg"
        Me.rbReg.Size = New System.Drawing.Size(61, 17)
        Me.rbReg.TabIndex = 893
        Me.rbReg.TabStop = True
        Me.rbReg.Text = "CREG?"
        Me.rbReg.UseVisualStyleBackColor = True
        'Button14
        Me.Button14.BackColor = System.Drawing.Color.Transparent
        Me.Button14.BackgroundImage = CType(resources.GetObject("Button14.BackgroundImage"), System.Drawing.Image)
        Me.Button14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button14.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button14.FlatAppearance.BorderSize = 0
        Me.Button14.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.Button14.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Button14.Location = New System.Drawing.Point(202, 11)
        Me.Button14.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(27, 27)
        Me.Button14.TabIndex = 883
        Me.ToolTip1.SetToolTip(Me.Button14, "Infromazioni su IoT-UNB")
        Me.Button14.UseVisualStyleBackColor = False
        'chkIOTSempre
        Me.chkIOTSempre.AutoSize = True
        Me.chkIOTSempre.BackColor = System.Drawing.Color.Transparent
        Me.chkIOTSempre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chkIOTSempre.ForeColor = System.Drawing.Color.MediumBlue
        Me.chkIOTSempre.Location = New System.Drawing.Point(134, 40)
        Me.chkIOTSempre.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIOTSempre.Name = "chkIOTSempre"
        Me.chkIOTSempre.Size = New System.Drawing.Size(72, 17)
        Me.chkIOTSempre.TabIndex = 884
        Me.chkIOTSempre.Text = "In Doppio"
        Me.ToolTip1.SetToolTip(Me.chkIOTSempre, "Trasmissioni in doppio")
        Me.chkIOTSempre.UseVisualStyleBackColor = False
        'gpbxDati
        Me.gpbxDati.Controls.Add(Me.chkData1)
        Me.gpbxDati.Controls.Add(Me.chkData3)
        Me.gpbxDati.Controls.Add(Me.chkData2)
        Me.gpbxDati.Controls.Add(Me.chkData4)
        Me.gpbxDati.Enabled = False
        Me.gpbxDati.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpbxDati.ForeColor = System.Drawing.Color.MediumBlue
        Me.gpbxDati.Location = New System.Drawing.Point(222, 561)
        Me.gpbxDati.Name = "gpbxDati"
        Me.gpbxDati.Size = New System.Drawing.Size(69, 96)
        Me.gpbxDati.TabIndex = 884
        Me.gpbxDati.TabStop = False
        Me.ToolTip1.SetToolTip(Me.gpbxDati, "Impostazione SCONSIGLIATA")
        'chkData1
        Me.chkData1.AutoSize = True
        Me.chkData1.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkData1.ForeColor = System.Drawing.Color.FromArgb(0, 0, nLabelZone)
        Me.chkData1.Location = New System.Drawing.Point(4, 12)
        Me.chkData1.Margin = New System.Windows.Forms.Padding(4)
        Me.chkData1.Name = "chkData1"
        Me.chkData1.Size = New System.Drawing.Size(49, 17)
        Me.chkData1.TabIndex = 357
        Me.chkData1.Text = "Dati"
        Me.chkData1.UseVisualStyleBackColor = True
        'chkData3
        Me.chkData3.AutoSize = True
        Me.chkData3.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkData3.ForeColor = System.Drawing.Color.FromArgb(0, 0, nLabelZone)
        Me.chkData3.Location = New System.Drawing.Point(4, 54)
        Me.chkData3.Margin = New System.Windows.Forms.Padding(4)
        Me.chkData3.Name = "chkData3"
        Me.chkData3.Size = New System.Drawing.Size(49, 17)
        Me.chkData3.TabIndex = 363
        Me.chkData3.Text = "Dati"
        Me.chkData3.UseVisualStyleBackColor = True
        'chkData2
        Me.chkData2.AutoSize = True
        Me.chkData2.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkData2.ForeColor = System.Drawing.Color.FromArgb(0, 0, nLabelZone)
        Me.chkData2.Location = New System.Drawing.Point(4, 33)
        Me.chkData2.Margin = New System.Windows.Forms.Padding(4)
        Me.chkData2.Name = "chkData2"
        Me.chkData2.Size = New System.Drawing.Size(49, 17)
        Me.chkData2.TabIndex = 360
        Me.chkData2.Text = "Dati"
        Me.chkData2.UseVisualStyleBackColor = True
        'chkData4
        Me.chkData4.AutoSize = True
        Me.chkData4.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkData4.ForeColor = System.Drawing.Color.FromArgb(0, 0, nLabelZone)
        Me.chkData4.Location = New System.Drawing.Point(4, 75)
        Me.chkData4.Margin = New System.Windows.Forms.Padding(4)
        Me.chkData4.Name = "chkData4"
        Me.chkData4.Size = New System.Drawing.Size(49, 17)
        Me.chkData4.TabIndex = 366
        Me.chkData4.Text = "Dati"
        Me.chkData4.UseVisualStyleBackColor = True
        'Button15
        Me.Button15.BackColor = System.Drawing.Color.Transparent
        Me.Button15.BackgroundImage = CType(resources.GetObject("Button15.BackgroundImage"), System.Drawing.Image)
        Me.Button15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button15.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button15.FlatAppearance.BorderSize = 0
        Me.Button15.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.Button15.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Button15.Location = New System.Drawing.Point(63, 11)
        Me.Button15.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(27, 27)
        Me.Button15.TabIndex = 872
        Me.ToolTip1.SetToolTip(Me.Button15, "Infromazioni sugli APN")
        Me.Button15.UseVisualStyleBackColor = False
        'txtAccountIOT
        Me.txtAccountIOT.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtAccountIOT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccountIOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccountIOT.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtAccountIOT.Location = New System.Drawing.Point(171, 112)
        Me.txtAccountIOT.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccountIOT.MaxLength = 4
        Me.txtAccountIOT.Name = "txtAccountIOT"
        Me.txtAccountIOT.Size = New System.Drawing.Size(65, 24)
        Me.txtAccountIOT.TabIndex = 126
        Me.txtAccountIOT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtAccountIOT, "1 .. FFFF in HEX. Max. 4 cifre, numeri 0..9 e lettere B-C-D-E-F")
        'txtPhone1
        Me.txtPhone1.BackColor = System.Drawing.Color.White
        Me.txtPhone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtPhone1.Location = New System.Drawing.Point(288, 26)
        Me.txtPhone1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPhone1.MaxLength = 24
        Me.txtPhone1.Name = "txtPhone1"
        Me.txtPhone1.Size = New System.Drawing.Size(262, 22)
        Me.txtPhone1.TabIndex = 352
        Me.txtPhone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtPhone1, "Max. 24 caratteri. Premettere ""+""")
        'txtPwdUser
        Me.txtPwdUser.BackColor = System.Drawing.Color.White
        Me.txtPwdUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPwdUser.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtPwdUser.Location = New System.Drawing.Point(127, 167)
        Me.txtPwdUser.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPwdUser.MaxLength = 6
        Me.txtPwdUser.Name = "txtPwdUser"
        Me.txtPwdUser.Size = New System.Drawing.Size(72, 22)
        Me.txtPwdUser.TabIndex = 62
        Me.ToolTip1.SetToolTip(Me.txtPwdUser, "Max. 6 caratteri")
        'txtNameUser
        Me.txtNameUser.BackColor = System.Drawing.Color.White
        Me.txtNameUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameUser.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtNameUser.Location = New System.Drawing.Point(62, 234)
        Me.txtNameUser.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNameUser.MaxLength = 16
        Me.txtNameUser.Name = "txtNameUser"
        Me.txtNameUser.Size = New System.Drawing.Size(196, 22)
        Me.txtNameUser.TabIndex = 61
        Me.ToolTip1.SetToolTip(Me.txtNameUser, "Max. 16 caratteri")
        'txtPwdInstallatore
        Me.txtPwdInstallatore.BackColor = System.Drawing.Color.White
        Me.txtPwdInstallatore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPwdInstallatore.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtPwdInstallatore.Location = New System.Drawing.Point(374, 167)
        Me.txtPwdInstallatore.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPwdInstallatore.MaxLength = 6
        Me.txtPwdInstallatore.Name = "txtPwdInstallatore"
        Me.txtPwdInstallatore.Size = New System.Drawing.Size(72, 22)
        Me.txtPwdInstallatore.TabIndex = 58
        Me.ToolTip1.SetToolTip(Me.txtPwdInstallatore, "Max. 6 caratteri")
        'txtConfermaPin
        Me.txtConfermaPin.BackColor = System.Drawing.Color.Silver
        Me.txtConfermaPin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConfermaPin.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtConfermaPin.Location = New System.Drawing.Point(341, nLabelZone)
        Me.txtConfermaPin.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtConfermaPin.MaxLength = 5
        Me.txtConfermaPin.Name = "txtConfermaPin"
        Me.txtConfermaPin.PasswordChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.txtConfermaPin.Size = New System.Drawing.Size(nLabelZone, 21)
        Me.txtConfermaPin.TabIndex = 847
        Me.txtConfermaPin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtConfermaPin, "Sim Pin")
        Me.txtConfermaPin.Visible = False
        'btnExpand
        Me.btnExpand.BackColor = System.Drawing.Color.Bisque
        Me.btnExpand.BackgroundImage = CType(resources.GetObject("btnExpand.BackgroundImage"), System.Drawing.Image)
        Me.btnExpand.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnExpand.Enabled = False
        Me.btnExpand.FlatAppearance.BorderSize = 0
        Me.btnExpand.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.btnExpand.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExpand.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExpand.Location = New System.Drawing.Point(0, 284)
        Me.btnExpand.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnExpand.Name = "btnExpand"
        Me.btnExpand.Size = New System.Drawing.Size(6, 72)
        Me.btnExpand.TabIndex = 890
        Me.ToolTip1.SetToolTip(Me.btnExpand, "Espandi")
        Me.btnExpand.UseVisualStyleBackColor = False
        'btnReduce
        Me.btnReduce.BackColor = System.Drawing.Color.Bisque
        Me.btnReduce.BackgroundImage = CType(resources.GetObject("btnReduce.BackgroundImage"), System.Drawing.Image)
        Me.btnReduce.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnReduce.Enabled = False
        Me.btnReduce.FlatAppearance.BorderColor = System.Drawing.Color.SlateGray
        Me.btnReduce.FlatAppearance.BorderSize = 0
        Me.btnReduce.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.btnReduce.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    End Sub
End Class
