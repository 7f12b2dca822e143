Partial Class formBase
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formBase))
        Me.Panel31.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gbiOT.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.gpbxLan.SuspendLayout()
        Me.gbxMode.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpbxGprs.SuspendLayout()
        CType(Me.pct4G, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pct2G, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox21.SuspendLayout()
        CType(Me.pict4G, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxUserOption.SuspendLayout()
        Me.pnlTest.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.pnlStatusZone.SuspendLayout()
        Me.pnlSirene.SuspendLayout()
        Me.pnlOut.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.pnl32Out.SuspendLayout()
        Me.pnlComandoAree.SuspendLayout()
        Me.pnlService.SuspendLayout()
        Me.pnlTestIoT.SuspendLayout()
        Me.Panel32.SuspendLayout()
        Me.gpbxArchivio.SuspendLayout()
        Me.pnlCell.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlScan.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel34.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.pnlAree.SuspendLayout()
        Me.pnlStartx.SuspendLayout()
        Me.gbxLevel.SuspendLayout()
        Me.gbxAcustic.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.gbxSwitch.SuspendLayout()
        Me.gbxTimeCycle.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.pnlUser.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.pnlInOut.SuspendLayout()
        Me.Panel46.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel41.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel45.SuspendLayout()
        Me.gpbxToPerseo.SuspendLayout()
        Me.gpbxToDunia.SuspendLayout()
        CType(Me.dgw1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.pnlUscite.SuspendLayout()
        Me.Panel19.SuspendLayout()
        CType(Me.dgwOut, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel44.SuspendLayout()
        Me.Panel36.SuspendLayout()
        Me.pnlRelay.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.pnlLight.SuspendLayout()
        Me.pnlWarnLight.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel22.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.pnlSMS.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSelectService.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.pnlCollaudo.SuspendLayout()
        Me.posPnlComAree.SuspendLayout()
        Me.posPnlIcon.SuspendLayout()
        Me.posPnlZone.SuspendLayout()
        Me.posPnlAree.SuspendLayout()
        Me.posPnlOutput.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.pnlDB.SuspendLayout()
        Me.pnlLearn.SuspendLayout()
        Me.pnlId3.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel15.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage15.SuspendLayout()
        Me.pnlDiag.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel29.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.gbTastiera.SuspendLayout()
        Me.gpbxGsm.SuspendLayout()
        Me.dg.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.gbServerSettings.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.Panel30.SuspendLayout()
        Me.Panel37.SuspendLayout()
        Me.Panel39.SuspendLayout()
        Me.Panel35.SuspendLayout()
        Me.Panel40.SuspendLayout()
        Me.Panel38.SuspendLayout()
        CType(Me.InmodBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InmodBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.SlateBlue
        Me.ToolStrip1.BackgroundImage = CType(resources.GetObject("ToolStrip1.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tlstrDefault, Me.toolStripSeparator3, Me.tstComm, Me.ToolStripSeparator2, Me.tlsDatabase, Me.toolStripSeparator4, Me.tstModem, Me.ToolStripSeparator6, Me.tstGestore, Me.ToolStripSeparator1, Me.tstPrint})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1190, 25)
        Me.ToolStrip1.TabIndex = 24
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tlstrDefault
        '
        Me.tlstrDefault.BackColor = System.Drawing.Color.Transparent
        Me.tlstrDefault.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tlstrDefault.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseToolStripMenuItem1, Me.SetDefaultToolStripMenuItem, Me.AnnullaModificheToolStripMenuItem, Me.InfoAPNToolStripMenuItem})
        Me.tlstrDefault.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlstrDefault.ForeColor = System.Drawing.Color.MidnightBlue
        Me.tlstrDefault.Image = CType(resources.GetObject("tlstrDefault.Image"), System.Drawing.Image)
        Me.tlstrDefault.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlstrDefault.Name = "tlstrDefault"
        Me.tlstrDefault.Size = New System.Drawing.Size(41, 22)
        Me.tlstrDefault.Text = "File"
        '
        'CloseToolStripMenuItem1
        '
        Me.CloseToolStripMenuItem1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseToolStripMenuItem1.Name = "CloseToolStripMenuItem1"
        Me.CloseToolStripMenuItem1.Size = New System.Drawing.Size(222, 22)
        Me.CloseToolStripMenuItem1.Text = "Chiudi programma"
        '
        'SetDefaultToolStripMenuItem
        '
        Me.SetDefaultToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetDefaultToolStripMenuItem.Name = "SetDefaultToolStripMenuItem"
        Me.SetDefaultToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.SetDefaultToolStripMenuItem.Text = "Mostra default di fabbrica"
        '
        'AnnullaModificheToolStripMenuItem
        '
        Me.AnnullaModificheToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnnullaModificheToolStripMenuItem.Name = "AnnullaModificheToolStripMenuItem"
        Me.AnnullaModificheToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.AnnullaModificheToolStripMenuItem.Text = "Annulla modifiche"
        '
        'InfoAPNToolStripMenuItem
        '
        Me.InfoAPNToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoAPNToolStripMenuItem.Name = "InfoAPNToolStripMenuItem"
        Me.InfoAPNToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.InfoAPNToolStripMenuItem.Text = "Documentazione su  APN"
        Me.InfoAPNToolStripMenuItem.Visible = False
        '
        'toolStripSeparator3
        '
        Me.toolStripSeparator3.Name = "toolStripSeparator3"
        Me.toolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tstComm
        '
        Me.tstComm.BackColor = System.Drawing.Color.Transparent
        Me.tstComm.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tstComm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsMnuSerialeLocale, Me.tsmnu_openMonitor})
        Me.tstComm.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tstComm.ForeColor = System.Drawing.Color.MidnightBlue
        Me.tstComm.ImageTransparentColor = System.Drawing.Color.Linen
        Me.tstComm.Name = "tstComm"
        Me.tstComm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tstComm.Size = New System.Drawing.Size(51, 22)
        Me.tstComm.Text = "Com"
        '
        'tsMnuSerialeLocale
        '
        Me.tsMnuSerialeLocale.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsMnuSerialeLocale.Name = "tsMnuSerialeLocale"
        Me.tsMnuSerialeLocale.Size = New System.Drawing.Size(250, 22)
        Me.tsMnuSerialeLocale.Text = "Attiva ricerca connessione Usb"
        '
        'tsmnu_openMonitor
        '
        Me.tsmnu_openMonitor.Enabled = False
        Me.tsmnu_openMonitor.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmnu_openMonitor.Name = "tsmnu_openMonitor"
        Me.tsmnu_openMonitor.Size = New System.Drawing.Size(250, 22)
        Me.tsmnu_openMonitor.Text = "Attiva Monitor di Log"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tlsDatabase
        '
        Me.tlsDatabase.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tlsDatabase.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmLeggiPara, Me.tsmSalvaPara, Me.tsmLeggiEv, Me.tsmSalvaEv})
        Me.tlsDatabase.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlsDatabase.ForeColor = System.Drawing.Color.MidnightBlue
        Me.tlsDatabase.Image = CType(resources.GetObject("tlsDatabase.Image"), System.Drawing.Image)
        Me.tlsDatabase.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlsDatabase.Name = "tlsDatabase"
        Me.tlsDatabase.Size = New System.Drawing.Size(83, 22)
        Me.tlsDatabase.Text = "Database"
        '
        'tsmLeggiPara
        '
        Me.tsmLeggiPara.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmLeggiPara.Name = "tsmLeggiPara"
        Me.tsmLeggiPara.Size = New System.Drawing.Size(167, 22)
        Me.tsmLeggiPara.Text = "Leggi Parametri"
        '
        'tsmSalvaPara
        '
        Me.tsmSalvaPara.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmSalvaPara.Name = "tsmSalvaPara"
        Me.tsmSalvaPara.Size = New System.Drawing.Size(167, 22)
        Me.tsmSalvaPara.Text = "Salva Parametri"
        '
        'tsmLeggiEv
        '
        Me.tsmLeggiEv.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmLeggiEv.Name = "tsmLeggiEv"
        Me.tsmLeggiEv.Size = New System.Drawing.Size(167, 22)
        Me.tsmLeggiEv.Text = "Leggi Eventi"
        '
        'tsmSalvaEv
        '
        Me.tsmSalvaEv.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmSalvaEv.Name = "tsmSalvaEv"
        Me.tsmSalvaEv.Size = New System.Drawing.Size(167, 22)
        Me.tsmSalvaEv.Text = "Salva Eventi"
        '
        'toolStripSeparator4
        '
        Me.toolStripSeparator4.Name = "toolStripSeparator4"
        Me.toolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tstModem
        '
        Me.tstModem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TelitToolStripMenuItem})
        Me.tstModem.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tstModem.ForeColor = System.Drawing.Color.MidnightBlue
        Me.tstModem.Name = "tstModem"
        Me.tstModem.Size = New System.Drawing.Size(60, 22)
        Me.tstModem.Text = "Modem"
        Me.tstModem.Visible = False
        '
        'TelitToolStripMenuItem
        '
        Me.TelitToolStripMenuItem.Name = "TelitToolStripMenuItem"
        Me.TelitToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.TelitToolStripMenuItem.Text = "Telit"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'tstGestore
        '
        Me.tstGestore.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tstGestore.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VodafoneToolStripMenuItem, Me.TimToolStripMenuItem, Me.WindToolStripMenuItem, Me.NdToolStripMenuItem})
        Me.tstGestore.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tstGestore.Image = CType(resources.GetObject("tstGestore.Image"), System.Drawing.Image)
        Me.tstGestore.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstGestore.Name = "tstGestore"
        Me.tstGestore.Size = New System.Drawing.Size(86, 22)
        Me.tstGestore.Text = "Gestore Sim"
        Me.tstGestore.Visible = False
        '
        'VodafoneToolStripMenuItem
        '
        Me.VodafoneToolStripMenuItem.Name = "VodafoneToolStripMenuItem"
        Me.VodafoneToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.VodafoneToolStripMenuItem.Text = "Vodafone"
        '
        'TimToolStripMenuItem
        '
        Me.TimToolStripMenuItem.Name = "TimToolStripMenuItem"
        Me.TimToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.TimToolStripMenuItem.Text = "Tim"
        '
        'WindToolStripMenuItem
        '
        Me.WindToolStripMenuItem.Name = "WindToolStripMenuItem"
        Me.WindToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.WindToolStripMenuItem.Text = "Wind"
        '
        'NdToolStripMenuItem
        '
        Me.NdToolStripMenuItem.Name = "NdToolStripMenuItem"
        Me.NdToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.NdToolStripMenuItem.Text = "nd"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tstPrint
        '
        Me.tstPrint.BackColor = System.Drawing.Color.Transparent
        Me.tstPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tstPrint.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tstPrint.ForeColor = System.Drawing.Color.MidnightBlue
        Me.tstPrint.Image = CType(resources.GetObject("tstPrint.Image"), System.Drawing.Image)
        Me.tstPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstPrint.Name = "tstPrint"
        Me.tstPrint.Size = New System.Drawing.Size(52, 22)
        Me.tstPrint.Text = "Stampa"
        Me.tstPrint.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.btnCAMBIA)
        Me.Panel1.Controls.Add(Me.lbl_Warning)
        Me.Panel1.Location = New System.Drawing.Point(453, -1)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(524, 78)
        Me.Panel1.TabIndex = 0
        '
        'btnCAMBIA
        '
        Me.btnCAMBIA.Location = New System.Drawing.Point(8, 15)
        Me.btnCAMBIA.Name = "btnCAMBIA"
        Me.btnCAMBIA.Size = New System.Drawing.Size(75, 42)
        Me.btnCAMBIA.TabIndex = 892
        Me.btnCAMBIA.Text = "CAMBIA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "TIPO"
        Me.btnCAMBIA.UseVisualStyleBackColor = True
        Me.btnCAMBIA.Visible = False
        '
        'lbl_Warning
        '
        Me.lbl_Warning.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(107, Byte), Integer))
        Me.lbl_Warning.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Warning.ForeColor = System.Drawing.Color.White
        Me.lbl_Warning.Location = New System.Drawing.Point(3, 3)
        Me.lbl_Warning.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Warning.Name = "lbl_Warning"
        Me.lbl_Warning.Size = New System.Drawing.Size(515, 68)
        Me.lbl_Warning.TabIndex = 29
        Me.lbl_Warning.Text = "Selezionare il tipo di connessione"
        Me.lbl_Warning.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMyPassword
        '
        Me.txtMyPassword.BackColor = System.Drawing.Color.White
        Me.txtMyPassword.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMyPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMyPassword.ForeColor = System.Drawing.Color.Teal
        Me.txtMyPassword.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtMyPassword.Location = New System.Drawing.Point(4, 192)
        Me.txtMyPassword.Name = "txtMyPassword"
        Me.txtMyPassword.Size = New System.Drawing.Size(151, 13)
        Me.txtMyPassword.TabIndex = 813
        '
        'btnWrite
        '
        Me.btnWrite.BackColor = System.Drawing.Color.Transparent
        Me.btnWrite.BackgroundImage = CType(resources.GetObject("btnWrite.BackgroundImage"), System.Drawing.Image)
        Me.btnWrite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnWrite.Enabled = False
        Me.btnWrite.FlatAppearance.BorderColor = System.Drawing.Color.Brown
        Me.btnWrite.FlatAppearance.BorderSize = 0
        Me.btnWrite.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.btnWrite.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkOrange
        Me.btnWrite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWrite.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWrite.Location = New System.Drawing.Point(91, 8)
        Me.btnWrite.Margin = New System.Windows.Forms.Padding(4)
        Me.btnWrite.Name = "btnWrite"
        Me.btnWrite.Size = New System.Drawing.Size(44, 38)
        Me.btnWrite.TabIndex = 320
        Me.btnWrite.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnWrite, "Carica Nuovi Parametri sulla Periferica")
        Me.btnWrite.UseVisualStyleBackColor = False
        '
        'btnRead
        '
        Me.btnRead.BackColor = System.Drawing.Color.Transparent
        Me.btnRead.BackgroundImage = CType(resources.GetObject("btnRead.BackgroundImage"), System.Drawing.Image)
        Me.btnRead.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnRead.Enabled = False
        Me.btnRead.FlatAppearance.BorderColor = System.Drawing.Color.Brown
        Me.btnRead.FlatAppearance.BorderSize = 0
        Me.btnRead.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.btnRead.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkOrange
        Me.btnRead.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRead.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRead.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnRead.Location = New System.Drawing.Point(46, 8)
        Me.btnRead.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(44, 38)
        Me.btnRead.TabIndex = 550
        Me.btnRead.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnRead, "Scarica Parametri dalla Periferica")
        Me.btnRead.UseVisualStyleBackColor = False
        '
        'btnSync
        '
        Me.btnSync.BackColor = System.Drawing.Color.Transparent
        Me.btnSync.BackgroundImage = CType(resources.GetObject("btnSync.BackgroundImage"), System.Drawing.Image)
        Me.btnSync.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSync.Enabled = False
        Me.btnSync.FlatAppearance.BorderColor = System.Drawing.Color.Brown
        Me.btnSync.FlatAppearance.BorderSize = 0
        Me.btnSync.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.btnSync.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkOrange
        Me.btnSync.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSync.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSync.Location = New System.Drawing.Point(1, 8)
        Me.btnSync.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSync.Name = "btnSync"
        Me.btnSync.Size = New System.Drawing.Size(44, 38)
        Me.btnSync.TabIndex = 549
        Me.btnSync.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnSync, "Connessione Preliminare")
        Me.btnSync.UseVisualStyleBackColor = False
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Enabled = False
        Me.Label145.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label145.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label145.Location = New System.Drawing.Point(5, 48)
        Me.Label145.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(33, 15)
        Me.Label145.TabIndex = 809
        Me.Label145.Text = "Sync"
        Me.Label145.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Enabled = False
        Me.Label144.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label144.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label144.Location = New System.Drawing.Point(94, 48)
        Me.Label144.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(36, 15)
        Me.Label144.TabIndex = 808
        Me.Label144.Text = "Scrivi"
        Me.Label144.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Enabled = False
        Me.Label143.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label143.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label143.Location = New System.Drawing.Point(49, 48)
        Me.Label143.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(38, 15)
        Me.Label143.TabIndex = 807
        Me.Label143.Text = "Leggi"
        Me.Label143.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlSERVER
        '
        Me.pnlSERVER.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.pnlSERVER.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pnlSERVER.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSERVER.Controls.Add(Me.PictureBox10)
        Me.pnlSERVER.Controls.Add(Me.Label211)
        Me.pnlSERVER.Controls.Add(Me.btnOkView)
        Me.pnlSERVER.Controls.Add(Me.Label224)
        Me.pnlSERVER.Location = New System.Drawing.Point(422, 226)
        Me.pnlSERVER.Name = "pnlSERVER"
        Me.pnlSERVER.Size = New System.Drawing.Size(509, 284)
        Me.pnlSERVER.TabIndex = 819
        '
        'PictureBox10
        '
        Me.PictureBox10.BackgroundImage = CType(resources.GetObject("PictureBox10.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox10.Location = New System.Drawing.Point(183, 6)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(136, 38)
        Me.PictureBox10.TabIndex = 897
        Me.PictureBox10.TabStop = False
        '
        'Label211
        '
        Me.Label211.BackColor = System.Drawing.Color.Transparent
        Me.Label211.Font = New System.Drawing.Font("Liberation Sans", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label211.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label211.Location = New System.Drawing.Point(18, 50)
        Me.Label211.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(473, 30)
        Me.Label211.TabIndex = 893
        Me.Label211.Text = "Programmazione RalriNia e MicroNet tipo 2G-GPRS o 4G/LTE"
        Me.Label211.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOkView
        '
        Me.btnOkView.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOkView.BackColor = System.Drawing.Color.White
        Me.btnOkView.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnOkView.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnOkView.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOkView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOkView.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOkView.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnOkView.Image = CType(resources.GetObject("btnOkView.Image"), System.Drawing.Image)
        Me.btnOkView.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOkView.Location = New System.Drawing.Point(217, 237)
        Me.btnOkView.Name = "btnOkView"
        Me.btnOkView.Size = New System.Drawing.Size(69, 28)
        Me.btnOkView.TabIndex = 816
        Me.btnOkView.TabStop = False
        Me.btnOkView.Text = "Ok"
        Me.btnOkView.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnOkView, "Ok")
        Me.btnOkView.UseVisualStyleBackColor = False
        '
        'Label224
        '
        Me.Label224.BackColor = System.Drawing.Color.Transparent
        Me.Label224.Font = New System.Drawing.Font("Liberation Sans", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label224.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label224.Location = New System.Drawing.Point(31, 93)
        Me.Label224.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label224.Name = "Label224"
        Me.Label224.Size = New System.Drawing.Size(457, 128)
        Me.Label224.TabIndex = 806
        Me.Label224.Text = resources.GetString("Label224.Text")
        Me.Label224.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnWeb_Gray
        '
        Me.btnWeb_Gray.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.btnWeb_Gray.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnWeb_Gray.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnWeb_Gray.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnWeb_Gray.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnWeb_Gray.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWeb_Gray.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWeb_Gray.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnWeb_Gray.Image = CType(resources.GetObject("btnWeb_Gray.Image"), System.Drawing.Image)
        Me.btnWeb_Gray.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnWeb_Gray.Location = New System.Drawing.Point(6, 60)
        Me.btnWeb_Gray.Margin = New System.Windows.Forms.Padding(4)
        Me.btnWeb_Gray.Name = "btnWeb_Gray"
        Me.btnWeb_Gray.Size = New System.Drawing.Size(158, 53)
        Me.btnWeb_Gray.TabIndex = 808
        Me.btnWeb_Gray.Text = "Connessione" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "remota"
        Me.btnWeb_Gray.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnWeb_Gray, "Service Remoto")
        Me.btnWeb_Gray.UseVisualStyleBackColor = False
        '
        'btnUsb_Gray
        '
        Me.btnUsb_Gray.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.btnUsb_Gray.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnUsb_Gray.Enabled = False
        Me.btnUsb_Gray.FlatAppearance.BorderColor = System.Drawing.Color.Brown
        Me.btnUsb_Gray.FlatAppearance.BorderSize = 0
        Me.btnUsb_Gray.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.btnUsb_Gray.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkOrange
        Me.btnUsb_Gray.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUsb_Gray.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUsb_Gray.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnUsb_Gray.Image = CType(resources.GetObject("btnUsb_Gray.Image"), System.Drawing.Image)
        Me.btnUsb_Gray.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUsb_Gray.Location = New System.Drawing.Point(2, 0)
        Me.btnUsb_Gray.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUsb_Gray.Name = "btnUsb_Gray"
        Me.btnUsb_Gray.Size = New System.Drawing.Size(52, 68)
        Me.btnUsb_Gray.TabIndex = 807
        Me.btnUsb_Gray.Text = "USB"
        Me.btnUsb_Gray.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnUsb_Gray, "Service Locale via Usb")
        Me.btnUsb_Gray.UseVisualStyleBackColor = False
        '
        'btnUsb_Blue
        '
        Me.btnUsb_Blue.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.btnUsb_Blue.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnUsb_Blue.Enabled = False
        Me.btnUsb_Blue.FlatAppearance.BorderColor = System.Drawing.Color.Brown
        Me.btnUsb_Blue.FlatAppearance.BorderSize = 0
        Me.btnUsb_Blue.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.btnUsb_Blue.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkOrange
        Me.btnUsb_Blue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUsb_Blue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUsb_Blue.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnUsb_Blue.Image = CType(resources.GetObject("btnUsb_Blue.Image"), System.Drawing.Image)
        Me.btnUsb_Blue.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUsb_Blue.Location = New System.Drawing.Point(2, 0)
        Me.btnUsb_Blue.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUsb_Blue.Name = "btnUsb_Blue"
        Me.btnUsb_Blue.Size = New System.Drawing.Size(52, 69)
        Me.btnUsb_Blue.TabIndex = 553
        Me.btnUsb_Blue.Text = "USB"
        Me.btnUsb_Blue.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnUsb_Blue, "Service Locale")
        Me.btnUsb_Blue.UseVisualStyleBackColor = False
        '
        'btnWeb_Color
        '
        Me.btnWeb_Color.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.btnWeb_Color.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnWeb_Color.Enabled = False
        Me.btnWeb_Color.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnWeb_Color.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnWeb_Color.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnWeb_Color.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWeb_Color.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWeb_Color.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnWeb_Color.Image = CType(resources.GetObject("btnWeb_Color.Image"), System.Drawing.Image)
        Me.btnWeb_Color.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnWeb_Color.Location = New System.Drawing.Point(6, 60)
        Me.btnWeb_Color.Margin = New System.Windows.Forms.Padding(4)
        Me.btnWeb_Color.Name = "btnWeb_Color"
        Me.btnWeb_Color.Size = New System.Drawing.Size(158, 53)
        Me.btnWeb_Color.TabIndex = 552
        Me.btnWeb_Color.Text = "Connessione" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "remota"
        Me.btnWeb_Color.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnWeb_Color, "Service Remoto")
        Me.btnWeb_Color.UseVisualStyleBackColor = False
        '
        'txtCodice
        '
        Me.txtCodice.BackColor = System.Drawing.Color.White
        Me.txtCodice.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.txtCodice.HideSelection = False
        Me.txtCodice.Location = New System.Drawing.Point(8, nLabelMix)
        Me.txtCodice.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodice.MaxLength = 5
        Me.txtCodice.Name = "txtCodice"
        Me.txtCodice.Size = New System.Drawing.Size(126, 23)
        Me.txtCodice.TabIndex = 28
        Me.txtCodice.TabStop = False
        Me.txtCodice.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCodice, "Codice Periferica Decimale: 1... 65534")
        '
        'lblIdent
        '
        Me.lblIdent.BackColor = System.Drawing.Color.Silver
        Me.lblIdent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIdent.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lblIdent.Location = New System.Drawing.Point(145, nLabelMix)
        Me.lblIdent.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIdent.Name = "lblIdent"
        Me.lblIdent.Size = New System.Drawing.Size(112, 22)
        Me.lblIdent.TabIndex = 544
        Me.lblIdent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(142, 1)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 16)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Ident"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCode
        '
        Me.lblCode.AutoSize = True
        Me.lblCode.BackColor = System.Drawing.Color.Transparent
        Me.lblCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCode.ForeColor = System.Drawing.Color.Black
        Me.lblCode.Location = New System.Drawing.Point(5, 1)
        Me.lblCode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Size = New System.Drawing.Size(128, 16)
        Me.lblCode.TabIndex = 27
        Me.lblCode.Text = "Codice Periferica"
        Me.lblCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSIlent
        '
        Me.btnSIlent.BackColor = System.Drawing.Color.Gainsboro
        Me.btnSIlent.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btnSIlent.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnSIlent.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnSIlent.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSIlent.Image = CType(resources.GetObject("btnSIlent.Image"), System.Drawing.Image)
        Me.btnSIlent.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSIlent.Location = New System.Drawing.Point(22, 191)
        Me.btnSIlent.Name = "btnSIlent"
        Me.btnSIlent.Size = New System.Drawing.Size(122, 37)
        Me.btnSIlent.TabIndex = 805
        Me.btnSIlent.Text = "Pausa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Trasmissioni"
        Me.btnSIlent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnSIlent, "Blocca Trasmissioni Spontanee")
        Me.btnSIlent.UseVisualStyleBackColor = False
        '
        'btnBlackBox
        '
        Me.btnBlackBox.BackColor = System.Drawing.Color.LightGray
        Me.btnBlackBox.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.btnBlackBox.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.btnBlackBox.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnBlackBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBlackBox.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnBlackBox.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBlackBox.Location = New System.Drawing.Point(8, 28)
        Me.btnBlackBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnBlackBox.Name = "btnBlackBox"
        Me.btnBlackBox.Size = New System.Drawing.Size(188, 52)
        Me.btnBlackBox.TabIndex = 410
        Me.btnBlackBox.Text = "Memoria Eventi"
        Me.btnBlackBox.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnBlackBox, "Lettura Buffer Eventi")
        Me.btnBlackBox.UseVisualStyleBackColor = False
        '
        'txtSopLan
        '
        Me.txtSopLan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSopLan.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtSopLan.Location = New System.Drawing.Point(189, 186)
        Me.txtSopLan.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSopLan.MaxLength = 6
        Me.txtSopLan.Name = "txtSopLan"
        Me.txtSopLan.Size = New System.Drawing.Size(62, 22)
        Me.txtSopLan.TabIndex = 68
        Me.txtSopLan.Text = "30"
        Me.txtSopLan.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSopLan, "0=nessuna; 5 ... 65.000 minuti")
        '
        'txtSopGprs
        '
        Me.txtSopGprs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSopGprs.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtSopGprs.Location = New System.Drawing.Point(335, 156)
        Me.txtSopGprs.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSopGprs.MaxLength = 6
        Me.txtSopGprs.Name = "txtSopGprs"
        Me.txtSopGprs.Size = New System.Drawing.Size(70, 22)
        Me.txtSopGprs.TabIndex = 66
        Me.txtSopGprs.Text = "120"
        Me.txtSopGprs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSopGprs, "0; 5 ... 65.000 minuti")
        '
        'txtSopGsm
        '
        Me.txtSopGsm.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSopGsm.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtSopGsm.Location = New System.Drawing.Point(280, 98)
        Me.txtSopGsm.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSopGsm.MaxLength = 2
        Me.txtSopGsm.Name = "txtSopGsm"
        Me.txtSopGsm.Size = New System.Drawing.Size(nLabelZone, 22)
        Me.txtSopGsm.TabIndex = nLabelZone
        Me.txtSopGsm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSopGsm, "0 ... 96 ore")
        '
        'txtSopSms
        '
        Me.txtSopSms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSopSms.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtSopSms.Location = New System.Drawing.Point(171, 143)
        Me.txtSopSms.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSopSms.MaxLength = 4
        Me.txtSopSms.Name = "txtSopSms"
        Me.txtSopSms.Size = New System.Drawing.Size(40, 22)
        Me.txtSopSms.TabIndex = 62
        Me.txtSopSms.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSopSms, "0, min: 25, max: 1440  minuti")
        '
        'lblTamper
        '
        Me.lblTamper.BackColor = System.Drawing.Color.Gray
        Me.lblTamper.Enabled = False
        Me.lblTamper.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTamper.ForeColor = System.Drawing.Color.White
        Me.lblTamper.Image = CType(resources.GetObject("lblTamper.Image"), System.Drawing.Image)
        Me.lblTamper.Location = New System.Drawing.Point(247, 22)
        Me.lblTamper.Name = "lblTamper"
        Me.lblTamper.Size = New System.Drawing.Size(52, 48)
        Me.lblTamper.TabIndex = 423
        Me.lblTamper.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblTamper, "Manomissione!")
        '
        'lblAC
        '
        Me.lblAC.BackColor = System.Drawing.Color.Gray
        Me.lblAC.Enabled = False
        Me.lblAC.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAC.ForeColor = System.Drawing.Color.White
        Me.lblAC.Image = CType(resources.GetObject("lblAC.Image"), System.Drawing.Image)
        Me.lblAC.Location = New System.Drawing.Point(70, 22)
        Me.lblAC.Name = "lblAC"
        Me.lblAC.Size = New System.Drawing.Size(52, 48)
        Me.lblAC.TabIndex = 422
        Me.lblAC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblAC, "Manca Rete!")
        '
        'lblBatt
        '
        Me.lblBatt.BackColor = System.Drawing.Color.Gray
        Me.lblBatt.Enabled = False
        Me.lblBatt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblBatt.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBatt.ForeColor = System.Drawing.Color.White
        Me.lblBatt.Image = CType(resources.GetObject("lblBatt.Image"), System.Drawing.Image)
        Me.lblBatt.Location = New System.Drawing.Point(188, 22)
        Me.lblBatt.Name = "lblBatt"
        Me.lblBatt.Size = New System.Drawing.Size(52, 48)
        Me.lblBatt.TabIndex = 421
        Me.lblBatt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblBatt, "Batteria Scarica!")
        '
        'btnSirOff
        '
        Me.btnSirOff.BackColor = System.Drawing.Color.Transparent
        Me.btnSirOff.BackgroundImage = CType(resources.GetObject("btnSirOff.BackgroundImage"), System.Drawing.Image)
        Me.btnSirOff.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSirOff.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnSirOff.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.btnSirOff.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnSirOff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSirOff.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSirOff.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnSirOff.Location = New System.Drawing.Point(789, 5)
        Me.btnSirOff.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnSirOff.Name = "btnSirOff"
        Me.btnSirOff.Size = New System.Drawing.Size(63, 71)
        Me.btnSirOff.TabIndex = 406
        Me.btnSirOff.TabStop = False
        Me.btnSirOff.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnSirOff, "Spegni Sirena o Relay")
        Me.btnSirOff.UseVisualStyleBackColor = False
        '
        'btnSirOn
        '
        Me.btnSirOn.BackColor = System.Drawing.Color.Transparent
        Me.btnSirOn.BackgroundImage = CType(resources.GetObject("btnSirOn.BackgroundImage"), System.Drawing.Image)
        Me.btnSirOn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSirOn.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnSirOn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.btnSirOn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnSirOn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSirOn.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSirOn.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnSirOn.Location = New System.Drawing.Point(614, 5)
        Me.btnSirOn.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnSirOn.Name = "btnSirOn"
        Me.btnSirOn.Size = New System.Drawing.Size(63, 71)
        Me.btnSirOn.TabIndex = 405
        Me.btnSirOn.TabStop = False
        Me.btnSirOn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnSirOn, "Attiva Sirena o Relay")
        Me.btnSirOn.UseVisualStyleBackColor = False
        '
        'btnDisableSir
        '
        Me.btnDisableSir.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnDisableSir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnDisableSir.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnDisableSir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnDisableSir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDisableSir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDisableSir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDisableSir.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.btnDisableSir.Image = CType(resources.GetObject("btnDisableSir.Image"), System.Drawing.Image)
        Me.btnDisableSir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDisableSir.Location = New System.Drawing.Point(297, 46)
        Me.btnDisableSir.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDisableSir.Name = "btnDisableSir"
        Me.btnDisableSir.Size = New System.Drawing.Size(107, 28)
        Me.btnDisableSir.TabIndex = 401
        Me.btnDisableSir.TabStop = False
        Me.btnDisableSir.Text = "Disabilita"
        Me.btnDisableSir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnDisableSir, "Comando Disabilita Sirena o Relay")
        Me.btnDisableSir.UseVisualStyleBackColor = False
        '
        'btnEnableSir
        '
        Me.btnEnableSir.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnEnableSir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnEnableSir.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnEnableSir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnEnableSir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnEnableSir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnableSir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnableSir.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.btnEnableSir.Image = CType(resources.GetObject("btnEnableSir.Image"), System.Drawing.Image)
        Me.btnEnableSir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEnableSir.Location = New System.Drawing.Point(297, 11)
        Me.btnEnableSir.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEnableSir.Name = "btnEnableSir"
        Me.btnEnableSir.Size = New System.Drawing.Size(107, 28)
        Me.btnEnableSir.TabIndex = 400
        Me.btnEnableSir.TabStop = False
        Me.btnEnableSir.Text = "Abilita"
        Me.btnEnableSir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnEnableSir, "Comando Abilita Sirena o Relay")
        Me.btnEnableSir.UseVisualStyleBackColor = False
        '
        'btnSpegni
        '
        Me.btnSpegni.BackColor = System.Drawing.Color.Transparent
        Me.btnSpegni.BackgroundImage = CType(resources.GetObject("btnSpegni.BackgroundImage"), System.Drawing.Image)
        Me.btnSpegni.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSpegni.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnSpegni.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.btnSpegni.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnSpegni.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSpegni.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSpegni.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnSpegni.Location = New System.Drawing.Point(244, 9)
        Me.btnSpegni.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnSpegni.Name = "btnSpegni"
        Me.btnSpegni.Size = New System.Drawing.Size(46, 48)
        Me.btnSpegni.TabIndex = 540
        Me.btnSpegni.TabStop = False
        Me.btnSpegni.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnSpegni, "Comando Disinserimento Aree Selezionate")
        Me.btnSpegni.UseVisualStyleBackColor = False
        '
        'bntInserisci
        '
        Me.bntInserisci.BackColor = System.Drawing.Color.Transparent
        Me.bntInserisci.BackgroundImage = CType(resources.GetObject("bntInserisci.BackgroundImage"), System.Drawing.Image)
        Me.bntInserisci.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.bntInserisci.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.bntInserisci.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.bntInserisci.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bntInserisci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bntInserisci.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bntInserisci.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.bntInserisci.Location = New System.Drawing.Point(17, 9)
        Me.bntInserisci.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.bntInserisci.Name = "bntInserisci"
        Me.bntInserisci.Size = New System.Drawing.Size(46, 48)
        Me.bntInserisci.TabIndex = 539
        Me.bntInserisci.TabStop = False
        Me.bntInserisci.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.bntInserisci, "Comando Inserimento Aree Selezionate")
        Me.bntInserisci.UseVisualStyleBackColor = False
        '
        'txtNumberZone
        '
        Me.txtNumberZone.BackColor = System.Drawing.Color.White
        Me.txtNumberZone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumberZone.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtNumberZone.Location = New System.Drawing.Point(125, 29)
        Me.txtNumberZone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNumberZone.Name = "txtNumberZone"
        Me.txtNumberZone.Size = New System.Drawing.Size(58, 21)
        Me.txtNumberZone.TabIndex = 678
        Me.txtNumberZone.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtNumberZone, "Imposta N° di Zona")
        '
        'btnExclude
        '
        Me.btnExclude.BackColor = System.Drawing.Color.LightGray
        Me.btnExclude.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnExclude.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnExclude.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnExclude.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnExclude.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExclude.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExclude.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnExclude.Image = CType(resources.GetObject("btnExclude.Image"), System.Drawing.Image)
        Me.btnExclude.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExclude.Location = New System.Drawing.Point(9, 22)
        Me.btnExclude.Margin = New System.Windows.Forms.Padding(4)
        Me.btnExclude.Name = "btnExclude"
        Me.btnExclude.Size = New System.Drawing.Size(104, 28)
        Me.btnExclude.TabIndex = 675
        Me.btnExclude.TabStop = False
        Me.btnExclude.Text = "Escludi"
        Me.btnExclude.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnExclude, "Comando Esclusione Zona")
        Me.btnExclude.UseVisualStyleBackColor = False
        '
        'btnInclude
        '
        Me.btnInclude.BackColor = System.Drawing.Color.LightGray
        Me.btnInclude.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnInclude.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnInclude.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnInclude.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnInclude.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInclude.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInclude.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnInclude.Image = CType(resources.GetObject("btnInclude.Image"), System.Drawing.Image)
        Me.btnInclude.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInclude.Location = New System.Drawing.Point(196, 22)
        Me.btnInclude.Margin = New System.Windows.Forms.Padding(4)
        Me.btnInclude.Name = "btnInclude"
        Me.btnInclude.Size = New System.Drawing.Size(104, 28)
        Me.btnInclude.TabIndex = 676
        Me.btnInclude.TabStop = False
        Me.btnInclude.Text = "Includi"
        Me.btnInclude.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnInclude, "Comando Inclusione Zona")
        Me.btnInclude.UseVisualStyleBackColor = False
        '
        'lblSOS
        '
        Me.lblSOS.BackColor = System.Drawing.Color.Gray
        Me.lblSOS.Enabled = False
        Me.lblSOS.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSOS.ForeColor = System.Drawing.Color.White
        Me.lblSOS.Image = CType(resources.GetObject("lblSOS.Image"), System.Drawing.Image)
        Me.lblSOS.Location = New System.Drawing.Point(11, 22)
        Me.lblSOS.Name = "lblSOS"
        Me.lblSOS.Size = New System.Drawing.Size(52, 48)
        Me.lblSOS.TabIndex = 685
        Me.lblSOS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSOS, "SOS -PANICO")
        '
        'btnReadEvents
        '
        Me.btnReadEvents.BackColor = System.Drawing.Color.LightGray
        Me.btnReadEvents.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnReadEvents.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnReadEvents.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnReadEvents.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReadEvents.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReadEvents.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnReadEvents.Image = CType(resources.GetObject("btnReadEvents.Image"), System.Drawing.Image)
        Me.btnReadEvents.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReadEvents.Location = New System.Drawing.Point(7, 5)
        Me.btnReadEvents.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnReadEvents.Name = "btnReadEvents"
        Me.btnReadEvents.Size = New System.Drawing.Size(165, 54)
        Me.btnReadEvents.TabIndex = 571
        Me.btnReadEvents.TabStop = False
        Me.btnReadEvents.Text = "LETTURA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "EVENTI"
        Me.btnReadEvents.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnReadEvents, "Lettura Buffer Eventi")
        Me.btnReadEvents.UseVisualStyleBackColor = False
        '
        'btnSendTime
        '
        Me.btnSendTime.BackColor = System.Drawing.Color.LightGray
        Me.btnSendTime.BackgroundImage = CType(resources.GetObject("btnSendTime.BackgroundImage"), System.Drawing.Image)
        Me.btnSendTime.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSendTime.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnSendTime.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnSendTime.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnSendTime.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    End Sub
End Class
