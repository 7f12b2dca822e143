Imports System.Data.SqlTypes
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.Drawing.Printing


Partial Public Class formBase
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formBase))
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Sposta avanti"
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Sposta in ultima posizione"
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddNewItem.Text = "Aggiungi nuovo"
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.Text = "Elimina"
        Me.btnUser.BackgroundImage = CType(resources.GetObject("btnUser.BackgroundImage"), System.Drawing.Image)
        Me.btnUser.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnUser.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUser.Enabled = False
        Me.btnUser.FlatAppearance.BorderSize = 0
        Me.btnUser.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkKhaki
        Me.btnUser.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSlateGray
        Me.btnUser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUser.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUser.ForeColor = System.Drawing.Color.White
        Me.btnUser.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUser.Location = New System.Drawing.Point(-1, 30)
        Me.btnUser.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnUser.Name = "btnUser"
        Me.btnUser.Size = New System.Drawing.Size(66, 59)
        Me.btnUser.TabIndex = 373
        Me.btnUser.Tag = "9"
        Me.btnUser.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnUser.UseVisualStyleBackColor = True
        Me.btnSetting.BackgroundImage = CType(resources.GetObject("btnSetting.BackgroundImage"), System.Drawing.Image)
        Me.btnSetting.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSetting.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSetting.Enabled = False
        Me.btnSetting.FlatAppearance.BorderSize = 0
        Me.btnSetting.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkKhaki
        Me.btnSetting.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSlateGray
        Me.btnSetting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSetting.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetting.ForeColor = System.Drawing.Color.White
        Me.btnSetting.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSetting.Location = New System.Drawing.Point(4, 7)
        Me.btnSetting.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnSetting.Name = "btnSetting"
        Me.btnSetting.Size = New System.Drawing.Size(76, 83)
        Me.btnSetting.TabIndex = 380
        Me.btnSetting.Tag = "7"
        Me.btnSetting.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSetting.UseVisualStyleBackColor = True
        Me.pnlApnIp.BackColor = System.Drawing.Color.White
        Me.pnlApnIp.Controls.Add(Me.Panel31)
        Me.pnlApnIp.Controls.Add(Me.gbiOT)
        Me.pnlApnIp.Controls.Add(Me.GroupBox5)
        Me.pnlApnIp.Controls.Add(Me.Label229)
        Me.pnlApnIp.Controls.Add(Me.gbxMode)
        Me.pnlApnIp.Controls.Add(Me.Panel2)
        Me.pnlApnIp.Controls.Add(Me.GroupBox21)
        Me.pnlApnIp.Location = New System.Drawing.Point(1, 2)
        Me.pnlApnIp.Name = "pnlApnIp"
        Me.pnlApnIp.Size = New System.Drawing.Size(962, 418)
        Me.pnlApnIp.TabIndex = 783
        Me.Panel31.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.Panel31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel31.Controls.Add(Me.GroupBox1)
        Me.Panel31.Enabled = False
        Me.Panel31.Location = New System.Drawing.Point(745, 8)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(212, 76)
        Me.Panel31.TabIndex = 894
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txtCMMd)
        Me.GroupBox1.Controls.Add(Me.txtRPTO)
        Me.GroupBox1.Controls.Add(Me.Label123)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 3.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(193, nLabelZone)
        Me.GroupBox1.TabIndex = 892
        Me.GroupBox1.TabStop = False
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Enabled = False
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label18.Location = New System.Drawing.Point(5, 39)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(111, 15)
        Me.Label18.TabIndex = 827
        Me.Label18.Text = "Time recovery [sec]"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.gbiOT.BackColor = System.Drawing.Color.White
        Me.gbiOT.Controls.Add(Me.Label220)
        Me.gbiOT.Controls.Add(Me.btnInfoCID)
        Me.gbiOT.Controls.Add(Me.Label103)
        Me.gbiOT.Controls.Add(Me.Label102)
        Me.gbiOT.Controls.Add(Me.Label101)
        Me.gbiOT.Controls.Add(Me.GroupBox9)
        Me.gbiOT.Controls.Add(Me.Label225)
        Me.gbiOT.Controls.Add(Me.txtAccountIOT)
        Me.gbiOT.Controls.Add(Me.txtSopSms)
        Me.gbiOT.Controls.Add(Me.Label226)
        Me.gbiOT.Controls.Add(Me.chkIOTSempre)
        Me.gbiOT.Controls.Add(Me.Label86)
        Me.gbiOT.Controls.Add(Me.txtFiltroIOT)
        Me.gbiOT.Controls.Add(Me.Label227)
        Me.gbiOT.Controls.Add(Me.chkIOT)
        Me.gbiOT.Controls.Add(Me.txtMaxiOTz)
        Me.gbiOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbiOT.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbiOT.Location = New System.Drawing.Point(712, 115)
        Me.gbiOT.Name = "gbiOT"
        Me.gbiOT.Size = New System.Drawing.Size(245, 240)
        Me.gbiOT.TabIndex = 805
        Me.gbiOT.TabStop = False
        Me.gbiOT.Text = "ULTRA NARROWBAND-IoT"
        Me.Label220.AutoSize = True
        Me.Label220.BackColor = System.Drawing.Color.Transparent
        Me.Label220.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label220.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label220.Location = New System.Drawing.Point(6, 17)
        Me.Label220.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(193, 18)
        Me.Label220.TabIndex = 895
        Me.Label220.Text = "[Non applicabile a MicroNet]"
        Me.Label220.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label103.AutoSize = True
        Me.Label103.BackColor = System.Drawing.Color.Transparent
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label103.Location = New System.Drawing.Point(213, 148)
        Me.Label103.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(27, 15)
        Me.Label103.TabIndex = 893
        Me.Label103.Text = "[60]"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label102.AutoSize = True
        Me.Label102.BackColor = System.Drawing.Color.Transparent
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label102.Location = New System.Drawing.Point(213, 213)
        Me.Label102.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(20, 15)
        Me.Label102.TabIndex = 893
        Me.Label102.Text = "[4]"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label101.AutoSize = True
        Me.Label101.BackColor = System.Drawing.Color.Transparent
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label101.Location = New System.Drawing.Point(213, 181)
        Me.Label101.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(20, 15)
        Me.Label101.TabIndex = 892
        Me.Label101.Text = "[5]"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GroupBox9.Controls.Add(Me.txtMaxDay)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox9.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox9.Location = New System.Drawing.Point(9, 59)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(228, 48)
        Me.GroupBox9.TabIndex = 881
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Numero di trasmissioni giornaliere"
        Me.Label225.AutoSize = True
        Me.Label225.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label225.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label225.Location = New System.Drawing.Point(3, 118)
        Me.Label225.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label225.Name = "Label225"
        Me.Label225.Size = New System.Drawing.Size(134, 15)
        Me.Label225.TabIndex = 125
        Me.Label225.Text = "Codice Contact-ID [hex]"
        Me.Label225.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label226.AutoSize = True
        Me.Label226.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label226.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label226.Location = New System.Drawing.Point(3, 139)
        Me.Label226.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label226.Name = "Label226"
        Me.Label226.Size = New System.Drawing.Size(128, 30)
        Me.Label226.TabIndex = 886
        Me.Label226.Text = "Trasmissione di " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sopravvivenza [minuti]"
        Me.Label226.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label86.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label86.Location = New System.Drawing.Point(3, 206)
        Me.Label86.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(124, 30)
        Me.Label86.TabIndex = 883
        Me.Label86.Text = "Numero massimo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "trasmissioni per zona"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label227.AutoSize = True
        Me.Label227.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label227.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label227.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label227.Location = New System.Drawing.Point(3, 173)
        Me.Label227.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label227.Name = "Label227"
        Me.Label227.Size = New System.Drawing.Size(116, 30)
        Me.Label227.TabIndex = 128
        Me.Label227.Text = "Tempo di filtro delle" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "trasmissioni [minuti]"
        Me.Label227.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIOT.AutoSize = True
        Me.chkIOT.BackColor = System.Drawing.Color.Transparent
        Me.chkIOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chkIOT.ForeColor = System.Drawing.Color.MediumBlue
        Me.chkIOT.Location = New System.Drawing.Point(11, 40)
        Me.chkIOT.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIOT.Name = "chkIOT"
        Me.chkIOT.Size = New System.Drawing.Size(73, 17)
        Me.chkIOT.TabIndex = 124
        Me.chkIOT.Text = "Abilita IoT"
        Me.chkIOT.UseVisualStyleBackColor = False
        Me.GroupBox5.Controls.Add(Me.txtLanIp)
        Me.GroupBox5.Controls.Add(Me.Label204)
        Me.GroupBox5.Controls.Add(Me.gpbxLan)
        Me.GroupBox5.Controls.Add(Me.chkEthernet)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.txtLanKeepAlive)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.txtSopLan)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.Label35)
        Me.GroupBox5.Controls.Add(Me.txtDns)
        Me.GroupBox5.Controls.Add(Me.txtGateway)
        Me.GroupBox5.Controls.Add(Me.txtSubnet)
        Me.GroupBox5.Controls.Add(Me.chkLanAlwaysOn)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox5.Location = New System.Drawing.Point(429, 117)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(277, 298)
        Me.GroupBox5.TabIndex = 123
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "ETHERNET"
        Me.txtLanIp.BackColor = System.Drawing.Color.White
        Me.txtLanIp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLanIp.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtLanIp.Location = New System.Drawing.Point(124, 33)
        Me.txtLanIp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLanIp.MaxLength = 16
        Me.txtLanIp.Name = "txtLanIp"
        Me.txtLanIp.Size = New System.Drawing.Size(145, 22)
        Me.txtLanIp.TabIndex = 83
        Me.txtLanIp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label204.AutoSize = True
        Me.Label204.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label204.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label204.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label204.Location = New System.Drawing.Point(336, 115)
        Me.Label204.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(130, 26)
        Me.Label204.TabIndex = 69
        Me.Label204.Text = "PER NUOVI VETTORI " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DI COMUNICAZIONE"
        Me.Label204.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.gpbxLan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.gpbxLan.Controls.Add(Me.txtMaxLanData)
        Me.gpbxLan.Controls.Add(Me.Label30)
        Me.gpbxLan.Controls.Add(Me.txtNoLanData)
        Me.gpbxLan.Controls.Add(Me.Label31)
        Me.gpbxLan.Enabled = False
        Me.gpbxLan.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpbxLan.Location = New System.Drawing.Point(5, 215)
        Me.gpbxLan.Name = "gpbxLan"
        Me.gpbxLan.Size = New System.Drawing.Size(262, 79)
        Me.gpbxLan.TabIndex = 785
        Me.gpbxLan.TabStop = False
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label30.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label30.Location = New System.Drawing.Point(3, 9)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(154, 30)
        Me.Label30.TabIndex = 124
        Me.Label30.Text = "Permanenza connessione " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "senza scambi [secondi]"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label31.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label31.Location = New System.Drawing.Point(3, 44)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(129, 30)
        Me.Label31.TabIndex = 125
        Me.Label31.Text = "Massima durata " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "scambio dati [secondi]"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkEthernet.AutoSize = True
        Me.chkEthernet.BackColor = System.Drawing.Color.Transparent
        Me.chkEthernet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEthernet.ForeColor = System.Drawing.Color.MediumBlue
        Me.chkEthernet.Location = New System.Drawing.Point(124, 11)
        Me.chkEthernet.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEthernet.Name = "chkEthernet"
        Me.chkEthernet.Size = New System.Drawing.Size(85, nLabelMix)
        Me.chkEthernet.TabIndex = 74
        Me.chkEthernet.Text = "Abilita LAN"
        Me.chkEthernet.UseVisualStyleBackColor = False
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(8, 108)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(71, 15)
        Me.Label16.TabIndex = 90
        Me.Label16.Text = "Server DNS"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label29.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label29.Location = New System.Drawing.Point(8, 149)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(136, 30)
        Me.Label29.TabIndex = 123
        Me.Label29.Text = "Trasmissione Periodica" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Beacon [secondi]"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(8, 36)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 15)
        Me.Label13.TabIndex = 87
        Me.Label13.Text = "Indirizzo Ip Lan"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(8, 182)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(128, 30)
        Me.Label35.TabIndex = 69
        Me.Label35.Text = "Trasmissione di " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sopravvivenza [minuti]"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtDns.BackColor = System.Drawing.Color.White
        Me.txtDns.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDns.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtDns.Location = New System.Drawing.Point(124, 102)
        Me.txtDns.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDns.MaxLength = 16
        Me.txtDns.Name = "txtDns"
        Me.txtDns.Size = New System.Drawing.Size(145, 22)
        Me.txtDns.TabIndex = 86
        Me.txtDns.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtGateway.BackColor = System.Drawing.Color.White
        Me.txtGateway.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGateway.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtGateway.Location = New System.Drawing.Point(124, 79)
        Me.txtGateway.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGateway.MaxLength = 16
        Me.txtGateway.Name = "txtGateway"
        Me.txtGateway.Size = New System.Drawing.Size(145, 22)
        Me.txtGateway.TabIndex = 85
        Me.txtGateway.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSubnet.BackColor = System.Drawing.Color.White
        Me.txtSubnet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubnet.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtSubnet.Location = New System.Drawing.Point(124, 56)
        Me.txtSubnet.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSubnet.MaxLength = 16
        Me.txtSubnet.Name = "txtSubnet"
        Me.txtSubnet.Size = New System.Drawing.Size(145, 22)
        Me.txtSubnet.TabIndex = 84
        Me.txtSubnet.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.chkLanAlwaysOn.AutoSize = True
        Me.chkLanAlwaysOn.Checked = True
        Me.chkLanAlwaysOn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLanAlwaysOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLanAlwaysOn.ForeColor = System.Drawing.Color.MediumBlue
        Me.chkLanAlwaysOn.Location = New System.Drawing.Point(124, 130)
        Me.chkLanAlwaysOn.Margin = New System.Windows.Forms.Padding(4)
        Me.chkLanAlwaysOn.Name = "chkLanAlwaysOn"
        Me.chkLanAlwaysOn.Size = New System.Drawing.Size(117, nLabelMix)
        Me.chkLanAlwaysOn.TabIndex = 119
        Me.chkLanAlwaysOn.Text = "Modo Always On"
        Me.chkLanAlwaysOn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLanAlwaysOn.UseVisualStyleBackColor = True
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(8, 84)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(54, 15)
        Me.Label15.TabIndex = 89
        Me.Label15.Text = "Gateway"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(8, 60)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(79, 15)
        Me.Label14.TabIndex = 88
        Me.Label14.Text = "Subnet Mask"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label229.BackColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label229.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label229.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label229.ForeColor = System.Drawing.Color.White
        Me.Label229.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label229.Location = New System.Drawing.Point(5, 89)
        Me.Label229.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label229.Name = "Label229"
        Me.Label229.Size = New System.Drawing.Size(952, 24)
        Me.Label229.TabIndex = 806
        Me.Label229.Text = "VETTORI DI COMUNICAZIONE"
        Me.Label229.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.gbxMode.BackColor = System.Drawing.Color.White
        Me.gbxMode.Controls.Add(Me.Label4G)
        Me.gbxMode.Controls.Add(Me.TextBox4)
        Me.gbxMode.Controls.Add(Me.PictureBox6)
        Me.gbxMode.Controls.Add(Me.chkMOTORE)
        Me.gbxMode.Controls.Add(Me.btnConferma)
        Me.gbxMode.Controls.Add(Me.lblRiscrivi)
        Me.gbxMode.Controls.Add(Me.lblMaxExchange)
        Me.gbxMode.Controls.Add(Me.txtConfermaPin)
        Me.gbxMode.Controls.Add(Me.gpbxGprs)
        Me.gbxMode.Controls.Add(Me.txtMaxGprsData)
        Me.gbxMode.Controls.Add(Me.chkModem)
        Me.gbxMode.Controls.Add(Me.txtGprsKeepAlive)
        Me.gbxMode.Controls.Add(Me.lblKeep)
        Me.gbxMode.Controls.Add(Me.chkGprsAlwaysOn)
        Me.gbxMode.Controls.Add(Me.btnInfoApn)
        Me.gbxMode.Controls.Add(Me.txtSopGprs)
        Me.gbxMode.Controls.Add(Me.Label34)
        Me.gbxMode.Controls.Add(Me.txtApn)
        Me.gbxMode.Controls.Add(Me.txtPin)
        Me.gbxMode.Controls.Add(Me.lblPin)
        Me.gbxMode.Controls.Add(Me.lblAPN)
        Me.gbxMode.Controls.Add(Me.pct4G)
        Me.gbxMode.Controls.Add(Me.pct2G)
        Me.gbxMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxMode.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbxMode.Location = New System.Drawing.Point(2, 117)
        Me.gbxMode.Margin = New System.Windows.Forms.Padding(4)
        Me.gbxMode.Name = "gbxMode"
        Me.gbxMode.Padding = New System.Windows.Forms.Padding(4)
        Me.gbxMode.Size = New System.Drawing.Size(421, 298)
        Me.gbxMode.TabIndex = 117
        Me.gbxMode.TabStop = False
        Me.gbxMode.Text = "MODEM"
        Me.Label4G.AutoSize = True
        Me.Label4G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4G.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label4G.Location = New System.Drawing.Point(154, 15)
        Me.Label4G.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4G.Name = "Label4G"
        Me.Label4G.Size = New System.Drawing.Size(233, 15)
        Me.Label4G.TabIndex = 892
        Me.Label4G.Text = "USARE SIM PREDISPOSTE PER 4G/LTE"
        Me.Label4G.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4G.Visible = False
        Me.TextBox4.BackColor = System.Drawing.Color.Gainsboro
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.ForeColor = System.Drawing.Color.Gainsboro
        Me.TextBox4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TextBox4.Location = New System.Drawing.Point(39, 67)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(43, 13)
        Me.TextBox4.TabIndex = 890
        Me.PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox6.Location = New System.Drawing.Point(218, nLabelZone)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(45, 21)
        Me.PictureBox6.TabIndex = 884
        Me.PictureBox6.TabStop = False
        Me.chkMOTORE.AutoSize = True
        Me.chkMOTORE.BackColor = System.Drawing.Color.Transparent
        Me.chkMOTORE.Checked = True
        Me.chkMOTORE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMOTORE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMOTORE.ForeColor = System.Drawing.Color.MediumBlue
        Me.chkMOTORE.Location = New System.Drawing.Point(8, 18)
        Me.chkMOTORE.Margin = New System.Windows.Forms.Padding(4)
        Me.chkMOTORE.Name = "chkMOTORE"
        Me.chkMOTORE.Size = New System.Drawing.Size(110, nLabelMix)
        Me.chkMOTORE.TabIndex = 889
        Me.chkMOTORE.Text = "Abilita MODEM"
        Me.chkMOTORE.UseVisualStyleBackColor = False
        Me.btnConferma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConferma.Location = New System.Drawing.Point(211, 90)
        Me.btnConferma.Name = "btnConferma"
        Me.btnConferma.Size = New System.Drawing.Size(122, 23)
        Me.btnConferma.TabIndex = 849
        Me.btnConferma.Text = "Conferma PIN"
        Me.btnConferma.UseVisualStyleBackColor = True
        Me.btnConferma.Visible = False
        Me.lblRiscrivi.AutoSize = True
        Me.lblRiscrivi.BackColor = System.Drawing.Color.Transparent
        Me.lblRiscrivi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRiscrivi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.lblRiscrivi.Location = New System.Drawing.Point(288, 67)
        Me.lblRiscrivi.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRiscrivi.Name = "lblRiscrivi"
        Me.lblRiscrivi.Size = New System.Drawing.Size(46, 15)
        Me.lblRiscrivi.TabIndex = 848
        Me.lblRiscrivi.Text = "Riscrivi"
        Me.lblRiscrivi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblRiscrivi.Visible = False
        Me.lblMaxExchange.AutoSize = True
        Me.lblMaxExchange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxExchange.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.lblMaxExchange.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMaxExchange.Location = New System.Drawing.Point(11, 272)
        Me.lblMaxExchange.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMaxExchange.Name = "lblMaxExchange"
        Me.lblMaxExchange.Size = New System.Drawing.Size(266, 15)
        Me.lblMaxExchange.TabIndex = 66
        Me.lblMaxExchange.Text = "Massima durata connessione permanente [ore]"
        Me.lblMaxExchange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.gpbxGprs.Controls.Add(Me.txtRetryIp)
        Me.gpbxGprs.Controls.Add(Me.lblTimeMaxWait)
        Me.gpbxGprs.Controls.Add(Me.lblDurata)
        Me.gpbxGprs.Controls.Add(Me.lblRetry)
        Me.gpbxGprs.Controls.Add(Me.txtNoGprsData)
        Me.gpbxGprs.Controls.Add(Me.txtWaitGprsConnect)
        Me.gpbxGprs.Enabled = False
        Me.gpbxGprs.Location = New System.Drawing.Point(6, 180)
        Me.gpbxGprs.Name = "gpbxGprs"
        Me.gpbxGprs.Size = New System.Drawing.Size(408, 85)
        Me.gpbxGprs.TabIndex = 815
        Me.gpbxGprs.TabStop = False
        Me.lblTimeMaxWait.AutoSize = True
        Me.lblTimeMaxWait.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeMaxWait.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.lblTimeMaxWait.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTimeMaxWait.Location = New System.Drawing.Point(5, 39)
        Me.lblTimeMaxWait.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTimeMaxWait.Name = "lblTimeMaxWait"
        Me.lblTimeMaxWait.Size = New System.Drawing.Size(261, 15)
        Me.lblTimeMaxWait.TabIndex = 61
        Me.lblTimeMaxWait.Text = "Tempo massima attesa connessione [secondi]"
        Me.lblTimeMaxWait.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDurata.AutoSize = True
        Me.lblDurata.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDurata.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.lblDurata.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDurata.Location = New System.Drawing.Point(5, 62)
        Me.lblDurata.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDurata.Name = "lblDurata"
        Me.lblDurata.Size = New System.Drawing.Size(282, 15)
        Me.lblDurata.TabIndex = 65
        Me.lblDurata.Text = "Permanenza connessione senza scambi [secondi]"
        Me.lblDurata.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRetry.AutoSize = True
        Me.lblRetry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRetry.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.lblRetry.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblRetry.Location = New System.Drawing.Point(5, 16)
        Me.lblRetry.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRetry.Name = "lblRetry"
        Me.lblRetry.Size = New System.Drawing.Size(232, 15)
        Me.lblRetry.TabIndex = 68
        Me.lblRetry.Text = "N° tentativi di trasmissione evento via rete" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lblRetry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkModem.AutoSize = True
        Me.chkModem.BackColor = System.Drawing.Color.Transparent
        Me.chkModem.Checked = True
        Me.chkModem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkModem.Enabled = False
        Me.chkModem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkModem.ForeColor = System.Drawing.Color.MediumBlue
        Me.chkModem.Location = New System.Drawing.Point(8, 91)
        Me.chkModem.Margin = New System.Windows.Forms.Padding(4)
        Me.chkModem.Name = "chkModem"
        Me.chkModem.Size = New System.Drawing.Size(90, nLabelMix)
        Me.chkModem.TabIndex = 109
        Me.chkModem.Text = "Dati Abilitati"
        Me.chkModem.UseVisualStyleBackColor = False
        Me.lblKeep.AutoSize = True
        Me.lblKeep.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKeep.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.lblKeep.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKeep.Location = New System.Drawing.Point(3, 137)
        Me.lblKeep.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblKeep.Name = "lblKeep"
        Me.lblKeep.Size = New System.Drawing.Size(304, 15)
        Me.lblKeep.TabIndex = 122
        Me.lblKeep.Text = "Trasmissione di Mantenimento Connessione [secondi]"
        Me.lblKeep.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkGprsAlwaysOn.AutoSize = True
        Me.chkGprsAlwaysOn.Checked = True
        Me.chkGprsAlwaysOn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGprsAlwaysOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGprsAlwaysOn.ForeColor = System.Drawing.Color.MediumBlue
        Me.chkGprsAlwaysOn.Location = New System.Drawing.Point(8, 115)
        Me.chkGprsAlwaysOn.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGprsAlwaysOn.Name = "chkGprsAlwaysOn"
        Me.chkGprsAlwaysOn.Size = New System.Drawing.Size(146, nLabelMix)
        Me.chkGprsAlwaysOn.TabIndex = 120
        Me.chkGprsAlwaysOn.Text = "Modo Always Connect"
        Me.chkGprsAlwaysOn.UseVisualStyleBackColor = True
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(3, 161)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(218, 15)
        Me.Label34.TabIndex = 67
        Me.Label34.Text = "Trasmissione di Sopravvivenza [minuti]"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPin.AutoSize = True
        Me.lblPin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.lblPin.Location = New System.Drawing.Point(118, 69)
        Me.lblPin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPin.Name = "lblPin"
        Me.lblPin.Size = New System.Drawing.Size(27, 15)
        Me.lblPin.TabIndex = 110
        Me.lblPin.Text = "PIN"
        Me.lblPin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAPN.AutoSize = True
        Me.lblAPN.BackColor = System.Drawing.Color.Transparent
        Me.lblAPN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.lblAPN.Location = New System.Drawing.Point(118, 40)
        Me.lblAPN.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAPN.Name = "lblAPN"
        Me.lblAPN.Size = New System.Drawing.Size(31, 15)
        Me.lblAPN.TabIndex = 115
        Me.lblAPN.Text = "APN"
        Me.lblAPN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pct4G.BackgroundImage = CType(resources.GetObject("pct4G.BackgroundImage"), System.Drawing.Image)
        Me.pct4G.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pct4G.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pct4G.Location = New System.Drawing.Point(39, 36)
        Me.pct4G.Name = "pct4G"
        Me.pct4G.Size = New System.Drawing.Size(45, 30)
        Me.pct4G.TabIndex = 895
        Me.pct4G.TabStop = False
        Me.pct2G.BackgroundImage = CType(resources.GetObject("pct2G.BackgroundImage"), System.Drawing.Image)
        Me.pct2G.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pct2G.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pct2G.Location = New System.Drawing.Point(39, 36)
        Me.pct2G.Name = "pct2G"
        Me.pct2G.Size = New System.Drawing.Size(45, 30)
        Me.pct2G.TabIndex = 894
        Me.pct2G.TabStop = False
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Button14)
        Me.Panel2.Controls.Add(Me.PictureBox5)
        Me.Panel2.Controls.Add(Me.Label71)
        Me.Panel2.Location = New System.Drawing.Point(712, 363)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(245, 50)
        Me.Panel2.TabIndex = 883
        Me.PictureBox5.BackgroundImage = CType(resources.GetObject("PictureBox5.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox5.Location = New System.Drawing.Point(4, 1)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(62, 46)
        Me.PictureBox5.TabIndex = 881
        Me.PictureBox5.TabStop = False
        Me.Label71.Enabled = False
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.Black
        Me.Label71.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label71.Location = New System.Drawing.Point(74, 3)
        Me.Label71.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(114, 44)
        Me.Label71.TabIndex = 123
        Me.Label71.Text = "Canale radio" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ultra narrowband"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.GroupBox21.Controls.Add(Me.txtIpServer1)
        Me.GroupBox21.Controls.Add(Me.txtLocalPort1)
        Me.GroupBox21.Controls.Add(Me.txtRemPort1)
        Me.GroupBox21.Controls.Add(Me.Label106)
        Me.GroupBox21.Controls.Add(Me.Label241)
        Me.GroupBox21.Controls.Add(Me.txtLocalPort2)
        Me.GroupBox21.Controls.Add(Me.txtRemPort2)
        Me.GroupBox21.Controls.Add(Me.Label107)
        Me.GroupBox21.Controls.Add(Me.txtIpServer2)
        Me.GroupBox21.Controls.Add(Me.lblPortRem_1)
        Me.GroupBox21.Controls.Add(Me.lblRifPanel)
        Me.GroupBox21.Controls.Add(Me.Label7)
        Me.GroupBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox21.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox21.Location = New System.Drawing.Point(5, 1)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(734, 84)
        Me.GroupBox21.TabIndex = 804
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "SERVER REMOTI"
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label106.Location = New System.Drawing.Point(609, 10)
        Me.Label106.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(79, 16)
        Me.Label106.TabIndex = 122
        Me.Label106.Text = "Porte Locali"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label241.AutoSize = True
        Me.Label241.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label241.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label241.Location = New System.Drawing.Point(6, 31)
        Me.Label241.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label241.Name = "Label241"
        Me.Label241.Size = New System.Drawing.Size(58, 16)
        Me.Label241.TabIndex = 121
        Me.Label241.Text = "Server 1"
        Me.Label241.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label107.Location = New System.Drawing.Point(6, 58)
        Me.Label107.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(58, 16)
        Me.Label107.TabIndex = 114
        Me.Label107.Text = "Server 2"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPortRem_1.AutoSize = True
        Me.lblPortRem_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPortRem_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.lblPortRem_1.Location = New System.Drawing.Point(474, 10)
        Me.lblPortRem_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPortRem_1.Name = "lblPortRem_1"
        Me.lblPortRem_1.Size = New System.Drawing.Size(91, 16)
        Me.lblPortRem_1.TabIndex = 112
        Me.lblPortRem_1.Text = "Porte Remote"
        Me.lblPortRem_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRifPanel.AutoSize = True
        Me.lblRifPanel.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRifPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.lblRifPanel.Location = New System.Drawing.Point(8, 3)
        Me.lblRifPanel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRifPanel.Name = "lblRifPanel"
        Me.lblRifPanel.Size = New System.Drawing.Size(23, 13)
        Me.lblRifPanel.TabIndex = 784
        Me.lblRifPanel.Text = "XX"
        Me.lblRifPanel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRifPanel.Visible = False
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(192, 10)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(109, 16)
        Me.Label7.TabIndex = 111
        Me.Label7.Text = "Indirizzi IP o DNS"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label51.Location = New System.Drawing.Point(6, 67)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(61, 15)
        Me.Label51.TabIndex = 846
        Me.Label51.Text = "Password"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label51.Visible = False
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label46.Location = New System.Drawing.Point(6, 43)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(65, 15)
        Me.Label46.TabIndex = 845
        Me.Label46.Text = "Username"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label46.Visible = False
        Me.pict4G.BackgroundImage = CType(resources.GetObject("pict4G.BackgroundImage"), System.Drawing.Image)
        Me.pict4G.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pict4G.Location = New System.Drawing.Point(4, 3)
        Me.pict4G.Name = "pict4G"
        Me.pict4G.Size = New System.Drawing.Size(157, 114)
        Me.pict4G.TabIndex = 892
        Me.pict4G.TabStop = False
        Me.pict4G.Visible = False
        Me.rbPlatinum.AutoSize = True
        Me.rbPlatinum.BackColor = System.Drawing.Color.Transparent
        Me.rbPlatinum.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPlatinum.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.rbPlatinum.Location = New System.Drawing.Point(15, 74)
        Me.rbPlatinum.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.rbPlatinum.Name = "rbPlatinum"
        Me.rbPlatinum.Size = New System.Drawing.Size(74, 17)
        Me.rbPlatinum.TabIndex = 883
        Me.rbPlatinum.Text = "Platinum"
        Me.rbPlatinum.UseVisualStyleBackColor = False
        Me.rbSilver.AutoSize = True
        Me.rbSilver.BackColor = System.Drawing.Color.Transparent
        Me.rbSilver.Checked = True
        Me.rbSilver.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSilver.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.rbSilver.Location = New System.Drawing.Point(15, 57)
        Me.rbSilver.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.rbSilver.Name = "rbSilver"
        Me.rbSilver.Size = New System.Drawing.Size(58, 17)
        Me.rbSilver.TabIndex = 881
        Me.rbSilver.TabStop = True
        Me.rbSilver.Text = "Silver"
        Me.rbSilver.UseVisualStyleBackColor = False
        Me.rbGold.AutoSize = True
        Me.rbGold.BackColor = System.Drawing.Color.Transparent
        Me.rbGold.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbGold.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.rbGold.Location = New System.Drawing.Point(15, 37)
        Me.rbGold.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.rbGold.Name = "rbGold"
        Me.rbGold.Size = New System.Drawing.Size(51, 17)
        Me.rbGold.TabIndex = 882
        Me.rbGold.Text = "Gold"
        Me.rbGold.UseVisualStyleBackColor = False
        Me.rbOne.AutoSize = True
        Me.rbOne.BackColor = System.Drawing.Color.Transparent
        Me.rbOne.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOne.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.rbOne.Location = New System.Drawing.Point(15, nLabelMix)
        Me.rbOne.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.rbOne.Name = "rbOne"
        Me.rbOne.Size = New System.Drawing.Size(48, 17)
        Me.rbOne.TabIndex = 257
        Me.rbOne.Text = "One"
        Me.rbOne.UseVisualStyleBackColor = False
        Me.chkPriority.AutoSize = True
        Me.chkPriority.BackColor = System.Drawing.Color.Transparent
        Me.chkPriority.Checked = True
        Me.chkPriority.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPriority.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPriority.ForeColor = System.Drawing.Color.MediumBlue
        Me.chkPriority.Location = New System.Drawing.Point(133, 304)
        Me.chkPriority.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPriority.Name = "chkPriority"
        Me.chkPriority.Size = New System.Drawing.Size(124, 17)
        Me.chkPriority.TabIndex = 114
        Me.chkPriority.Text = "Server Principale"
        Me.chkPriority.UseVisualStyleBackColor = False
        Me.btnInDefault.AutoSize = True
        Me.btnInDefault.Checked = True
        Me.btnInDefault.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btnInDefault.Enabled = False
        Me.btnInDefault.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInDefault.ForeColor = System.Drawing.Color.MediumBlue
        Me.btnInDefault.Location = New System.Drawing.Point(133, 328)
        Me.btnInDefault.Margin = New System.Windows.Forms.Padding(4)
        Me.btnInDefault.Name = "btnInDefault"
        Me.btnInDefault.Size = New System.Drawing.Size(126, 30)
        Me.btnInDefault.TabIndex = 58
        Me.btnInDefault.Text = "Connessione solo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in uscita"
        Me.btnInDefault.UseVisualStyleBackColor = True
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label54.Location = New System.Drawing.Point(121, 367)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(167, 26)
        Me.Label54.TabIndex = 806
        Me.Label54.Text = "Segnalazione Periodica con " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "semplice Ring [ore]"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(252, 17)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
    End Sub

End Class
