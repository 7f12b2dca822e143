Partial Class formService
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMyIdent = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMyPassword = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtcode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCriptoPsw = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPerPhone = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPublicIP = New System.Windows.Forms.TextBox()
        Me.btnSearchExternalIP = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtMyPort = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtPswUser = New System.Windows.Forms.TextBox()
        Me.chkFeedbackSollecito = New System.Windows.Forms.CheckBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.pcbModem = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnComGsm = New System.Windows.Forms.Button()
        Me.btnInitModem = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblStatoModem = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lbl_Warning = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtSmsSolicitor = New System.Windows.Forms.TextBox()
        Me.btnSmsSollecito = New System.Windows.Forms.Button()
        Me.btnSmsReset = New System.Windows.Forms.Button()
        Me.btnSendSms = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.gbDunia = New System.Windows.Forms.GroupBox()
        Me.rbSmsPerseo = New System.Windows.Forms.RadioButton()
        Me.rbSmsDunia = New System.Windows.Forms.RadioButton()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtApnProg = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtIp1Prog = New System.Windows.Forms.TextBox()
        Me.lblPortRem_1 = New System.Windows.Forms.Label()
        Me.txtRemPort1 = New System.Windows.Forms.TextBox()
        Me.txtRemPort2 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtIP2Prog = New System.Windows.Forms.TextBox()
        Me.lblPortLocal_1 = New System.Windows.Forms.Label()
        Me.txtLocalPort1 = New System.Windows.Forms.TextBox()
        Me.txtLocalPort2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTelForCassio = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCodeCassio = New System.Windows.Forms.TextBox()
        Me.gbUlisse = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtKeepCassio = New System.Windows.Forms.TextBox()
        Me.lblNota = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkProgGprs = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btnBuildSmsProg = New System.Windows.Forms.Button()
        Me.btnSendSmsProg = New System.Windows.Forms.Button()
        Me.txtSmsProg = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cbCommand = New System.Windows.Forms.ComboBox()
        Me.gpArea = New System.Windows.Forms.GroupBox()
        Me.chkA = New System.Windows.Forms.CheckBox()
        Me.chkB = New System.Windows.Forms.CheckBox()
        Me.chkC = New System.Windows.Forms.CheckBox()
        Me.lblZona = New System.Windows.Forms.Label()
        Me.txtZona = New System.Windows.Forms.TextBox()
        Me.lblUscita = New System.Windows.Forms.Label()
        Me.txtOutput = New System.Windows.Forms.TextBox()
        Me.btnBuildUSerSms = New System.Windows.Forms.Button()
        Me.btnSendSmsUser = New System.Windows.Forms.Button()
        Me.txtSmsUser = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtModem = New System.Windows.Forms.TextBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.pcbModem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.gbDunia.SuspendLayout()
        Me.gbUlisse.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gpArea.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkFeedbackSollecito)
        Me.Panel1.Controls.Add(Me.txtPswUser)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.txtMyPort)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.btnSearchExternalIP)
        Me.Panel1.Controls.Add(Me.txtPublicIP)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txtPerPhone)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txtCriptoPsw)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtcode)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.txtMyPassword)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtMyIdent)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(8, 8)
        Me.Panel1.Size = New System.Drawing.Size(744, 90)
        Me.Panel1.Name = "Panel1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 11)
        Me.Label2.Text = "Ident"
        Me.Label2.Name = "Label2"
        '
        'txtMyIdent
        '
        Me.txtMyIdent.MaxLength = 8
        Me.txtMyIdent.Location = New System.Drawing.Point(96, 8)
        Me.txtMyIdent.Size = New System.Drawing.Size(90, 20)
        Me.txtMyIdent.Name = "txtMyIdent"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(196, 11)
        Me.Label3.Text = "Password service"
        Me.Label3.Name = "Label3"
        '
        'txtMyPassword
        '
        Me.txtMyPassword.MaxLength = 6
        Me.txtMyPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.txtMyPassword.Location = New System.Drawing.Point(300, 8)
        Me.txtMyPassword.Size = New System.Drawing.Size(70, 20)
        Me.txtMyPassword.Name = "txtMyPassword"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Location = New System.Drawing.Point(374, 8)
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Mostra o nasconde la password di service")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(406, 11)
        Me.Label5.Text = "Codice"
        Me.Label5.Name = "Label5"
        '
        'txtcode
        '
        Me.txtcode.MaxLength = 6
        Me.txtcode.Location = New System.Drawing.Point(452, 8)
        Me.txtcode.Size = New System.Drawing.Size(60, 20)
        Me.txtcode.Name = "txtcode"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(524, 11)
        Me.Label1.Text = "Password SMS"
        Me.Label1.Name = "Label1"
        '
        'txtCriptoPsw
        '
        Me.txtCriptoPsw.Location = New System.Drawing.Point(610, 8)
        Me.txtCriptoPsw.Size = New System.Drawing.Size(70, 20)
        Me.txtCriptoPsw.Name = "txtCriptoPsw"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 37)
        Me.Label9.Text = "Telefono"
        Me.Label9.Name = "Label9"
        '
        'txtPerPhone
        '
        Me.txtPerPhone.Location = New System.Drawing.Point(96, 34)
        Me.txtPerPhone.Size = New System.Drawing.Size(120, 20)
        Me.txtPerPhone.Name = "txtPerPhone"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(226, 37)
        Me.Label7.Text = "IP pubblico"
        Me.Label7.Name = "Label7"
        '
        'txtPublicIP
        '
        Me.txtPublicIP.Location = New System.Drawing.Point(300, 34)
        Me.txtPublicIP.Size = New System.Drawing.Size(110, 20)
        Me.txtPublicIP.Name = "txtPublicIP"
        '
        'btnSearchExternalIP
        '
        Me.btnSearchExternalIP.UseVisualStyleBackColor = True
        Me.btnSearchExternalIP.Location = New System.Drawing.Point(414, 31)
        Me.btnSearchExternalIP.Size = New System.Drawing.Size(90, 26)
        Me.btnSearchExternalIP.Text = "Cerca IP"
        Me.btnSearchExternalIP.Name = "btnSearchExternalIP"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(524, 37)
        Me.Label11.Text = "Porta server"
        Me.Label11.Name = "Label11"
        '
        'txtMyPort
        '
        Me.txtMyPort.Location = New System.Drawing.Point(610, 34)
        Me.txtMyPort.Size = New System.Drawing.Size(70, 20)
        Me.txtMyPort.Name = "txtMyPort"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 63)
        Me.Label12.Text = "Password utente"
        Me.Label12.Name = "Label12"
        '
        'txtPswUser
        '
        Me.txtPswUser.MaxLength = 6
        Me.txtPswUser.Location = New System.Drawing.Point(96, 60)
        Me.txtPswUser.Size = New System.Drawing.Size(70, 20)
        Me.txtPswUser.Name = "txtPswUser"
        '
        'chkFeedbackSollecito
        '
        Me.chkFeedbackSollecito.AutoSize = True
        Me.chkFeedbackSollecito.UseVisualStyleBackColor = True
        Me.chkFeedbackSollecito.Location = New System.Drawing.Point(226, 61)
        Me.chkFeedbackSollecito.Text = "Richiedi SMS di riscontro"
        Me.chkFeedbackSollecito.Name = "chkFeedbackSollecito"
        Me.ToolTip1.SetToolTip(Me.chkFeedbackSollecito, "Senza spunta il SMS termina con # (nessun riscontro)")
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lbl_Warning)
        Me.Panel4.Controls.Add(Me.Button1)
        Me.Panel4.Controls.Add(Me.lblStatoModem)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.btnInitModem)
        Me.Panel4.Controls.Add(Me.btnComGsm)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.pcbModem)
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(8, 104)
        Me.Panel4.Size = New System.Drawing.Size(744, 60)
        Me.Panel4.Name = "Panel4"
        '
        'pcbModem
        '
        Me.pcbModem.BackColor = System.Drawing.Color.Silver
        Me.pcbModem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pcbModem.Location = New System.Drawing.Point(6, 8)
        Me.pcbModem.Size = New System.Drawing.Size(20, 20)
        Me.pcbModem.Name = "pcbModem"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(32, 11)
        Me.Label13.Text = "Modem GSM"
        Me.Label13.Name = "Label13"
        '
        'btnComGsm
        '
        Me.btnComGsm.UseVisualStyleBackColor = True
        Me.btnComGsm.Location = New System.Drawing.Point(110, 5)
        Me.btnComGsm.Size = New System.Drawing.Size(90, 26)
        Me.btnComGsm.Text = "Porta COM"
        Me.btnComGsm.Name = "btnComGsm"
        Me.ToolTip1.SetToolTip(Me.btnComGsm, "Sceglie la porta COM del modem GSM")
        '
        'btnInitModem
        '
        Me.btnInitModem.UseVisualStyleBackColor = True
        Me.btnInitModem.Location = New System.Drawing.Point(206, 5)
        Me.btnInitModem.Size = New System.Drawing.Size(120, 26)
        Me.btnInitModem.Text = "Inizializza modem"
        Me.btnInitModem.Name = "btnInitModem"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(340, 11)
        Me.Label18.Text = "Stato:"
        Me.Label18.Name = "Label18"
        '
        'lblStatoModem
        '
        Me.lblStatoModem.AutoSize = True
        Me.lblStatoModem.Location = New System.Drawing.Point(384, 11)
        Me.lblStatoModem.Text = "-"
        Me.lblStatoModem.Name = "lblStatoModem"
        '
        'Button1
        '
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Location = New System.Drawing.Point(660, 5)
        Me.Button1.Size = New System.Drawing.Size(76, 26)
        Me.Button1.Text = "Ctrl-Z"
        Me.Button1.Name = "Button1"
        Me.ToolTip1.SetToolTip(Me.Button1, "Invia Ctrl-Z al modem")
        '
        'lbl_Warning
        '
        Me.lbl_Warning.ForeColor = System.Drawing.Color.Firebrick
        Me.lbl_Warning.Location = New System.Drawing.Point(6, 36)
        Me.lbl_Warning.Size = New System.Drawing.Size(730, 18)
        Me.lbl_Warning.Name = "lbl_Warning"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        ' Load removes TabPage2 (and TabPage1 for PERSEO): under Mono, removing the selected page
        ' leaves the next one blank, so TabPage3 starts selected
        Me.TabControl1.SelectedIndex = 2
        Me.TabControl1.Location = New System.Drawing.Point(8, 170)
        Me.TabControl1.Size = New System.Drawing.Size(744, 300)
        Me.TabControl1.Name = "TabControl1"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.UseVisualStyleBackColor = True
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Size = New System.Drawing.Size(736, 274)
        Me.TabPage1.Text = " Service "
        Me.TabPage1.Name = "TabPage1"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Size = New System.Drawing.Size(736, 274)
        Me.TabPage2.Text = " Note "
        Me.TabPage2.Name = "TabPage2"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel5)
        Me.TabPage3.Controls.Add(Me.Panel3)
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Size = New System.Drawing.Size(736, 274)
        Me.TabPage3.Text = " Programmazione "
        Me.TabPage3.Name = "TabPage3"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.btnSendSms)
        Me.Panel2.Controls.Add(Me.btnSmsReset)
        Me.Panel2.Controls.Add(Me.btnSmsSollecito)
        Me.Panel2.Controls.Add(Me.txtSmsSolicitor)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Name = "Panel2"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(8, 14)
        Me.Label15.Text = "SMS di sollecito / reboot"
        Me.Label15.Name = "Label15"
        '
        'txtSmsSolicitor
        '
        Me.txtSmsSolicitor.Location = New System.Drawing.Point(8, 34)
        Me.txtSmsSolicitor.Size = New System.Drawing.Size(600, 20)
        Me.txtSmsSolicitor.Name = "txtSmsSolicitor"
        '
        'btnSmsSollecito
        '
        Me.btnSmsSollecito.UseVisualStyleBackColor = True
        Me.btnSmsSollecito.Location = New System.Drawing.Point(8, 64)
        Me.btnSmsSollecito.Size = New System.Drawing.Size(130, 26)
        Me.btnSmsSollecito.Text = "SMS Sollecito"
        Me.btnSmsSollecito.Name = "btnSmsSollecito"
        '
        'btnSmsReset
        '
        Me.btnSmsReset.UseVisualStyleBackColor = True
        Me.btnSmsReset.Location = New System.Drawing.Point(144, 64)
        Me.btnSmsReset.Size = New System.Drawing.Size(130, 26)
        Me.btnSmsReset.Text = "SMS Reboot"
        Me.btnSmsReset.Name = "btnSmsReset"
        '
        'btnSendSms
        '
        Me.btnSendSms.UseVisualStyleBackColor = True
        Me.btnSendSms.Location = New System.Drawing.Point(478, 64)
        Me.btnSendSms.Size = New System.Drawing.Size(130, 26)
        Me.btnSendSms.Text = "Invia SMS"
        Me.btnSendSms.Name = "btnSendSms"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 104)
        Me.Label16.Text = "Sollecito: la periferica si collega a IP pubblico e porta del server locale."
        Me.Label16.Name = "Label16"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(8, 124)
        Me.Label24.Text = "Reboot: la periferica si riavvia e contatta la Centrale Operativa."
        Me.Label24.Name = "Label24"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBox1)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Text = "Note"
        Me.GroupBox3.Name = "GroupBox3"
        '
        'TextBox1
        '
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtSmsProg)
        Me.Panel3.Controls.Add(Me.btnSendSmsProg)
        Me.Panel3.Controls.Add(Me.btnBuildSmsProg)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Controls.Add(Me.gbUlisse)
        Me.Panel3.Controls.Add(Me.txtCodeCassio)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.txtTelForCassio)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.txtLocalPort2)
        Me.Panel3.Controls.Add(Me.txtLocalPort1)
        Me.Panel3.Controls.Add(Me.lblPortLocal_1)
        Me.Panel3.Controls.Add(Me.txtIP2Prog)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.txtRemPort2)
        Me.Panel3.Controls.Add(Me.txtRemPort1)
        Me.Panel3.Controls.Add(Me.lblPortRem_1)
        Me.Panel3.Controls.Add(Me.txtIp1Prog)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.txtApnProg)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.gbDunia)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Size = New System.Drawing.Size(470, 274)
        Me.Panel3.Name = "Panel3"
        '
        'gbDunia
        '
        Me.gbDunia.Controls.Add(Me.rbSmsDunia)
        Me.gbDunia.Controls.Add(Me.rbSmsPerseo)
        Me.gbDunia.Location = New System.Drawing.Point(4, 2)
        Me.gbDunia.Size = New System.Drawing.Size(230, 44)
        Me.gbDunia.Text = "Periferica"
        Me.gbDunia.Name = "gbDunia"
        '
        'rbSmsPerseo
        '
        Me.rbSmsPerseo.AutoSize = True
        Me.rbSmsPerseo.UseVisualStyleBackColor = True
        Me.rbSmsPerseo.Location = New System.Drawing.Point(8, 18)
        Me.rbSmsPerseo.Text = "Ulisse / Perseo"
        Me.rbSmsPerseo.Name = "rbSmsPerseo"
        '
        'rbSmsDunia
        '
        Me.rbSmsDunia.AutoSize = True
        Me.rbSmsDunia.UseVisualStyleBackColor = True
        Me.rbSmsDunia.Location = New System.Drawing.Point(130, 18)
        Me.rbSmsDunia.Text = "Dunia"
        Me.rbSmsDunia.Name = "rbSmsDunia"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Firebrick
        Me.Label25.Location = New System.Drawing.Point(244, 20)
        Me.Label25.Text = "Ambiente ULIXE"
        Me.Label25.Name = "Label25"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(4, 55)
        Me.Label20.Text = "APN"
        Me.Label20.Name = "Label20"
        '
        'txtApnProg
        '
        Me.txtApnProg.Location = New System.Drawing.Point(80, 52)
        Me.txtApnProg.Size = New System.Drawing.Size(150, 20)
        Me.txtApnProg.Name = "txtApnProg"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(256, 55)
        Me.Label23.Text = "Porte 1 / 2"
        Me.Label23.Name = "Label23"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 81)
        Me.Label14.Text = "IP server 1"
        Me.Label14.Name = "Label14"
        '
        'txtIp1Prog
        '
        Me.txtIp1Prog.Location = New System.Drawing.Point(80, 78)
        Me.txtIp1Prog.Size = New System.Drawing.Size(110, 20)
        Me.txtIp1Prog.Name = "txtIp1Prog"
        '
        'lblPortRem_1
        '
        Me.lblPortRem_1.AutoSize = True
        Me.lblPortRem_1.Location = New System.Drawing.Point(196, 81)
        Me.lblPortRem_1.Text = "Remote"
        Me.lblPortRem_1.Name = "lblPortRem_1"
        '
        'txtRemPort1
        '
        Me.txtRemPort1.Location = New System.Drawing.Point(256, 78)
        Me.txtRemPort1.Size = New System.Drawing.Size(50, 20)
        Me.txtRemPort1.Name = "txtRemPort1"
        '
        'txtRemPort2
        '
        Me.txtRemPort2.Location = New System.Drawing.Point(310, 78)
        Me.txtRemPort2.Size = New System.Drawing.Size(50, 20)
        Me.txtRemPort2.Name = "txtRemPort2"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(4, 107)
        Me.Label21.Text = "IP server 2"
        Me.Label21.Name = "Label21"
        '
        'txtIP2Prog
        '
        Me.txtIP2Prog.Location = New System.Drawing.Point(80, 104)
        Me.txtIP2Prog.Size = New System.Drawing.Size(110, 20)
        Me.txtIP2Prog.Name = "txtIP2Prog"
        '
        'lblPortLocal_1
        '
        Me.lblPortLocal_1.AutoSize = True
        Me.lblPortLocal_1.Location = New System.Drawing.Point(196, 107)
        Me.lblPortLocal_1.Text = "Locali"
        Me.lblPortLocal_1.Name = "lblPortLocal_1"
        '
        'txtLocalPort1
        '
        Me.txtLocalPort1.Location = New System.Drawing.Point(256, 104)
        Me.txtLocalPort1.Size = New System.Drawing.Size(50, 20)
        Me.txtLocalPort1.Name = "txtLocalPort1"
        '
        'txtLocalPort2
        '
        Me.txtLocalPort2.Location = New System.Drawing.Point(310, 104)
        Me.txtLocalPort2.Size = New System.Drawing.Size(50, 20)
        Me.txtLocalPort2.Name = "txtLocalPort2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 133)
        Me.Label4.Text = "Telefono"
        Me.Label4.Name = "Label4"
        '
        'txtTelForCassio
        '
        Me.txtTelForCassio.Location = New System.Drawing.Point(80, 130)
        Me.txtTelForCassio.Size = New System.Drawing.Size(110, 20)
        Me.txtTelForCassio.Name = "txtTelForCassio"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(196, 133)
        Me.Label8.Text = "Codice"
        Me.Label8.Name = "Label8"
        '
        'txtCodeCassio
        '
        Me.txtCodeCassio.Location = New System.Drawing.Point(256, 130)
        Me.txtCodeCassio.Size = New System.Drawing.Size(104, 20)
        Me.txtCodeCassio.Name = "txtCodeCassio"
        '
        'gbUlisse
        '
        Me.gbUlisse.Controls.Add(Me.lblNota)
        Me.gbUlisse.Controls.Add(Me.txtKeepCassio)
        Me.gbUlisse.Controls.Add(Me.Label10)
        Me.gbUlisse.Location = New System.Drawing.Point(368, 48)
        Me.gbUlisse.Size = New System.Drawing.Size(98, 110)
        Me.gbUlisse.Text = "Ulisse"
        Me.gbUlisse.Name = "gbUlisse"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 18)
        Me.Label10.Text = "Keep alive"
        Me.Label10.Name = "Label10"
        '
        'txtKeepCassio
        '
        Me.txtKeepCassio.Location = New System.Drawing.Point(6, 36)
        Me.txtKeepCassio.Size = New System.Drawing.Size(84, 20)
        Me.txtKeepCassio.Name = "txtKeepCassio"
        '
        'lblNota
        '
        Me.lblNota.Location = New System.Drawing.Point(6, 60)
        Me.lblNota.Size = New System.Drawing.Size(86, 46)
        Me.lblNota.Text = "Nota: i campi vuoti restano vuoti nel SMS"
        Me.lblNota.Name = "lblNota"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkProgGprs)
        Me.GroupBox1.Location = New System.Drawing.Point(368, 160)
        Me.GroupBox1.Size = New System.Drawing.Size(98, 44)
        Me.GroupBox1.Text = "Dunia"
        Me.GroupBox1.Name = "GroupBox1"
        '
        'chkProgGprs
        '
        Me.chkProgGprs.AutoSize = True
        Me.chkProgGprs.UseVisualStyleBackColor = True
        Me.chkProgGprs.Location = New System.Drawing.Point(6, 18)
        Me.chkProgGprs.Text = "GPRS"
        Me.chkProgGprs.Name = "chkProgGprs"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(4, 161)
        Me.Label17.Text = "Testo SMS"
        Me.Label17.Name = "Label17"
        '
        'btnBuildSmsProg
        '
        Me.btnBuildSmsProg.UseVisualStyleBackColor = True
        Me.btnBuildSmsProg.Location = New System.Drawing.Point(80, 156)
        Me.btnBuildSmsProg.Size = New System.Drawing.Size(90, 26)
        Me.btnBuildSmsProg.Text = "Costruisci"
        Me.btnBuildSmsProg.Name = "btnBuildSmsProg"
        '
        'btnSendSmsProg
        '
        Me.btnSendSmsProg.UseVisualStyleBackColor = True
        Me.btnSendSmsProg.Location = New System.Drawing.Point(176, 156)
        Me.btnSendSmsProg.Size = New System.Drawing.Size(90, 26)
        Me.btnSendSmsProg.Text = "Invia"
        Me.btnSendSmsProg.Name = "btnSendSmsProg"
        '
        'txtSmsProg
        '
        Me.txtSmsProg.Multiline = True
        Me.txtSmsProg.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSmsProg.Location = New System.Drawing.Point(4, 186)
        Me.txtSmsProg.Size = New System.Drawing.Size(362, 82)
        Me.txtSmsProg.Name = "txtSmsProg"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GroupBox2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Name = "Panel5"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.txtSmsUser)
        Me.GroupBox2.Controls.Add(Me.btnSendSmsUser)
        Me.GroupBox2.Controls.Add(Me.btnBuildUSerSms)
        Me.GroupBox2.Controls.Add(Me.txtOutput)
        Me.GroupBox2.Controls.Add(Me.lblUscita)
        Me.GroupBox2.Controls.Add(Me.txtZona)
        Me.GroupBox2.Controls.Add(Me.lblZona)
        Me.GroupBox2.Controls.Add(Me.gpArea)
        Me.GroupBox2.Controls.Add(Me.cbCommand)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Text = "Comandi utente"
        Me.GroupBox2.Name = "GroupBox2"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 20)
        Me.Label19.Text = "Comando"
        Me.Label19.Name = "Label19"
        '
        'cbCommand
        '
        Me.cbCommand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCommand.FormattingEnabled = True
        Me.cbCommand.Items.AddRange(New Object() {"STATO IMPIANTO", "INSERISCI IMPIANTO", "DISINSERISCI IMPIANTO", "ESCLUDI ZONA", "INCLUDI ZONA", "ATTIVA USCITA", "DISATTIVA USCITA", "SUONA ALLARME", "SPEGNI ALLARME", "STATO CREDITO"})
        Me.cbCommand.Location = New System.Drawing.Point(8, 38)
        Me.cbCommand.Size = New System.Drawing.Size(240, 21)
        Me.cbCommand.Name = "cbCommand"
        '
        'gpArea
        '
        Me.gpArea.Controls.Add(Me.chkC)
        Me.gpArea.Controls.Add(Me.chkB)
        Me.gpArea.Controls.Add(Me.chkA)
        Me.gpArea.Enabled = False
        Me.gpArea.Location = New System.Drawing.Point(8, 66)
        Me.gpArea.Size = New System.Drawing.Size(240, 44)
        Me.gpArea.Text = "Aree"
        Me.gpArea.Name = "gpArea"
        '
        'chkA
        '
        Me.chkA.AutoSize = True
        Me.chkA.UseVisualStyleBackColor = True
        Me.chkA.Location = New System.Drawing.Point(10, 18)
        Me.chkA.Text = "A"
        Me.chkA.Name = "chkA"
        '
        'chkB
        '
        Me.chkB.AutoSize = True
        Me.chkB.UseVisualStyleBackColor = True
        Me.chkB.Location = New System.Drawing.Point(60, 18)
        Me.chkB.Text = "B"
        Me.chkB.Name = "chkB"
        '
        'chkC
        '
        Me.chkC.AutoSize = True
        Me.chkC.UseVisualStyleBackColor = True
        Me.chkC.Location = New System.Drawing.Point(110, 18)
        Me.chkC.Text = "C"
        Me.chkC.Name = "chkC"
        '
        'lblZona
        '
        Me.lblZona.AutoSize = True
        Me.lblZona.Enabled = False
        Me.lblZona.Location = New System.Drawing.Point(8, 121)
        Me.lblZona.Text = "Zona"
        Me.lblZona.Name = "lblZona"
        '
        'txtZona
        '
        Me.txtZona.Enabled = False
        Me.txtZona.Location = New System.Drawing.Point(56, 118)
        Me.txtZona.Size = New System.Drawing.Size(40, 20)
        Me.txtZona.Name = "txtZona"
        '
        'lblUscita
        '
        Me.lblUscita.AutoSize = True
        Me.lblUscita.Enabled = False
        Me.lblUscita.Location = New System.Drawing.Point(110, 121)
        Me.lblUscita.Text = "Uscita"
        Me.lblUscita.Name = "lblUscita"
        '
        'txtOutput
        '
        Me.txtOutput.Enabled = False
        Me.txtOutput.Location = New System.Drawing.Point(160, 118)
        Me.txtOutput.Size = New System.Drawing.Size(40, 20)
        Me.txtOutput.Name = "txtOutput"
        '
        'btnBuildUSerSms
        '
        Me.btnBuildUSerSms.UseVisualStyleBackColor = True
        Me.btnBuildUSerSms.Location = New System.Drawing.Point(8, 146)
        Me.btnBuildUSerSms.Size = New System.Drawing.Size(116, 26)
        Me.btnBuildUSerSms.Text = "Costruisci"
        Me.btnBuildUSerSms.Name = "btnBuildUSerSms"
        '
        'btnSendSmsUser
        '
        Me.btnSendSmsUser.UseVisualStyleBackColor = True
        Me.btnSendSmsUser.Location = New System.Drawing.Point(132, 146)
        Me.btnSendSmsUser.Size = New System.Drawing.Size(116, 26)
        Me.btnSendSmsUser.Text = "Invia"
        Me.btnSendSmsUser.Name = "btnSendSmsUser"
        '
        'txtSmsUser
        '
        Me.txtSmsUser.Location = New System.Drawing.Point(8, 178)
        Me.txtSmsUser.Size = New System.Drawing.Size(240, 20)
        Me.txtSmsUser.Name = "txtSmsUser"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(8, 206)
        Me.Label22.Text = "Con la password utente (in alto)."
        Me.Label22.Name = "Label22"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.txtModem)
        Me.Panel6.Controls.Add(Me.Label26)
        Me.Panel6.Location = New System.Drawing.Point(8, 476)
        Me.Panel6.Size = New System.Drawing.Size(744, 130)
        Me.Panel6.Name = "Panel6"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(0, 2)
        Me.Label26.Text = "Modem"
        Me.Label26.Name = "Label26"
        '
        'txtModem
        '
        Me.txtModem.Multiline = True
        Me.txtModem.ReadOnly = True
        Me.txtModem.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtModem.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.txtModem.Location = New System.Drawing.Point(0, 20)
        Me.txtModem.Size = New System.Drawing.Size(744, 108)
        Me.txtModem.Name = "txtModem"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.btnClose)
        Me.Panel7.Controls.Add(Me.Label27)
        Me.Panel7.Controls.Add(Me.Label6)
        Me.Panel7.Location = New System.Drawing.Point(8, 610)
        Me.Panel7.Size = New System.Drawing.Size(744, 34)
        Me.Panel7.Name = "Panel7"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(0, 4)
        Me.Label6.Text = "Password SMS calcolata da ident e password di service."
        Me.Label6.Name = "Label6"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(0, 18)
        Me.Label27.Text = "La COM del modem si sceglie con Porta COM."
        Me.Label27.Name = "Label27"
        '
        'btnClose
        '
        Me.btnClose.UseVisualStyleBackColor = True
        Me.btnClose.Location = New System.Drawing.Point(654, 4)
        Me.btnClose.Size = New System.Drawing.Size(90, 26)
        Me.btnClose.Text = "Chiudi"
        Me.btnClose.Name = "btnClose"
        '
        'formService
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 650)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "formService"
        Me.Text = "SMS Service"
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.gpArea.ResumeLayout(False)
        Me.gpArea.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbUlisse.ResumeLayout(False)
        Me.gbUlisse.PerformLayout()
        Me.gbDunia.ResumeLayout(False)
        Me.gbDunia.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        CType(Me.pcbModem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents txtCriptoPsw As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMyIdent As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMyPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtSmsSolicitor As System.Windows.Forms.TextBox
    Friend WithEvents txtPerPhone As System.Windows.Forms.TextBox
    Friend WithEvents btnSmsSollecito As System.Windows.Forms.Button
    Friend WithEvents txtPublicIP As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMyPort As System.Windows.Forms.TextBox
    Friend WithEvents btnSendSms As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSearchExternalIP As System.Windows.Forms.Button
    Friend WithEvents txtPswUser As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnSendSmsUser As System.Windows.Forms.Button
    Friend WithEvents txtSmsUser As System.Windows.Forms.TextBox
    Friend WithEvents cbCommand As System.Windows.Forms.ComboBox
    Friend WithEvents txtOutput As System.Windows.Forms.TextBox
    Friend WithEvents lblUscita As System.Windows.Forms.Label
    Friend WithEvents txtZona As System.Windows.Forms.TextBox
    Friend WithEvents lblZona As System.Windows.Forms.Label
    Friend WithEvents gpArea As System.Windows.Forms.GroupBox
    Friend WithEvents chkC As System.Windows.Forms.CheckBox
    Friend WithEvents chkA As System.Windows.Forms.CheckBox
    Friend WithEvents chkB As System.Windows.Forms.CheckBox
    Friend WithEvents btnBuildUSerSms As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents chkFeedbackSollecito As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtApnProg As System.Windows.Forms.TextBox
    Friend WithEvents btnBuildSmsProg As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtIp1Prog As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtSmsProg As System.Windows.Forms.TextBox
    Friend WithEvents btnSendSmsProg As System.Windows.Forms.Button
    Friend WithEvents txtIP2Prog As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents chkProgGprs As System.Windows.Forms.CheckBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtLocalPort1 As System.Windows.Forms.TextBox
    Friend WithEvents lblPortLocal_1 As System.Windows.Forms.Label
    Friend WithEvents txtRemPort1 As System.Windows.Forms.TextBox
    Friend WithEvents lblPortRem_1 As System.Windows.Forms.Label
    Friend WithEvents txtLocalPort2 As System.Windows.Forms.TextBox
    Friend WithEvents txtRemPort2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCodeCassio As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTelForCassio As System.Windows.Forms.TextBox
    Friend WithEvents txtKeepCassio As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtModem As System.Windows.Forms.TextBox
    Friend WithEvents btnInitModem As System.Windows.Forms.Button
    Friend WithEvents btnComGsm As System.Windows.Forms.Button
    Friend WithEvents lbl_Warning As System.Windows.Forms.Label
    Friend WithEvents btnSmsReset As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
