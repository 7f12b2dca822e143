Partial Class formZone
    Inherits System.Windows.Forms.Form

    Friend WithEvents gbMaster As System.Windows.Forms.GroupBox
    Friend WithEvents lblBaseC As System.Windows.Forms.Label
    Friend WithEvents lblBaseB As System.Windows.Forms.Label
    Friend WithEvents lblBaseA As System.Windows.Forms.Label
    Friend WithEvents txtSensorAnd As System.Windows.Forms.TextBox
    Friend WithEvents txtSensorCode As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents txtSensorNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents cbxMode As System.Windows.Forms.ComboBox
    Friend WithEvents cbxFunction As System.Windows.Forms.ComboBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtSensorName As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents lblBase24hOff As System.Windows.Forms.Label
    Friend WithEvents Label248 As System.Windows.Forms.Label
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents lblBaseZOff As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents txtTimeON As System.Windows.Forms.TextBox
    Friend WithEvents txtTimeOFF As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnLearn As System.Windows.Forms.Button
    Friend WithEvents txtNumberDevice As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents pnlWaitLearn As System.Windows.Forms.Panel
    Friend WithEvents btnStopLearn As System.Windows.Forms.Button
    Friend WithEvents lblLearn As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnReload As System.Windows.Forms.Button
    Friend WithEvents pnlCentrale As System.Windows.Forms.Panel
    Friend WithEvents btnClearIndici As System.Windows.Forms.Button
    Friend WithEvents lblBaseSOSOff As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmbBase As System.Windows.Forms.ComboBox
    Friend WithEvents pnlZone As System.Windows.Forms.Panel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmbC As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbB As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbA As System.Windows.Forms.ComboBox
    Friend WithEvents Label230 As System.Windows.Forms.Label
    Friend WithEvents cmbTampextPerseo As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTampintPerseo As System.Windows.Forms.ComboBox
    Friend WithEvents Label228 As System.Windows.Forms.Label
    Friend WithEvents cmbPanicPerseo As System.Windows.Forms.ComboBox
    Friend WithEvents Label236 As System.Windows.Forms.Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents gpbxToDunia As GroupBox
    Friend WithEvents chkImpDunia As CheckBox

    'NOTA: la routine seguente è richiesta da Progettazione Windows Form
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlZone = New System.Windows.Forms.Panel()
        Me.gbMaster = New System.Windows.Forms.GroupBox()
        Me.lblBaseZOff = New System.Windows.Forms.Label()
        Me.cmbBase = New System.Windows.Forms.ComboBox()
        Me.lblBaseA = New System.Windows.Forms.Label()
        Me.lblBaseB = New System.Windows.Forms.Label()
        Me.lblBaseC = New System.Windows.Forms.Label()
        Me.lblBase24hOff = New System.Windows.Forms.Label()
        Me.lblBaseSOSOff = New System.Windows.Forms.Label()
        Me.pnlWaitLearn = New System.Windows.Forms.Panel()
        Me.lblLearn = New System.Windows.Forms.Label()
        Me.btnStopLearn = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtSensorNumber = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtSensorName = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.cbxMode = New System.Windows.Forms.ComboBox()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.cbxFunction = New System.Windows.Forms.ComboBox()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.txtSensorAnd = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtSensorCode = New System.Windows.Forms.TextBox()
        Me.Label248 = New System.Windows.Forms.Label()
        Me.txtTimeON = New System.Windows.Forms.TextBox()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.txtTimeOFF = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblMarcaSensori = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.myClbOption = New RALRINIA.MyCheckListBox()
        Me.chkTxImpianto = New System.Windows.Forms.CheckBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtNumberDevice = New System.Windows.Forms.TextBox()
        Me.btnLearn = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.gpbxToDunia = New System.Windows.Forms.GroupBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.chkImpDunia = New System.Windows.Forms.CheckBox()
        Me.chkPanicDunia = New System.Windows.Forms.CheckBox()
        Me.gpbxToPerseo = New System.Windows.Forms.GroupBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbA = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbB = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmbC = New System.Windows.Forms.ComboBox()
        Me.Label228 = New System.Windows.Forms.Label()
        Me.cmbPanicPerseo = New System.Windows.Forms.ComboBox()
        Me.Label230 = New System.Windows.Forms.Label()
        Me.cmbTampintPerseo = New System.Windows.Forms.ComboBox()
        Me.Label236 = New System.Windows.Forms.Label()
        Me.cmbTampextPerseo = New System.Windows.Forms.ComboBox()
        Me.btnAlert = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.btnReload = New System.Windows.Forms.Button()
        Me.btnConferma = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.pnlCentrale = New System.Windows.Forms.Panel()
        Me.btnClearIndici = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlZone.SuspendLayout()
        Me.gbMaster.SuspendLayout()
        Me.pnlWaitLearn.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.gpbxToDunia.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.gpbxToPerseo.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.pnlCentrale.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlZone
        '
        Me.pnlZone.AutoScroll = True
        Me.pnlZone.BackColor = System.Drawing.Color.White
        Me.pnlZone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlZone.Controls.Add(Me.gbMaster)
        Me.pnlZone.Location = New System.Drawing.Point(5, 5)
        Me.pnlZone.Name = "pnlZone"
        Me.pnlZone.Size = New System.Drawing.Size(1090, 482)
        '
        'gbMaster
        '
        Me.gbMaster.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gbMaster.Controls.Add(Me.lblBaseZOff)
        Me.gbMaster.Controls.Add(Me.cmbBase)
        Me.gbMaster.Controls.Add(Me.lblBaseA)
        Me.gbMaster.Controls.Add(Me.lblBaseB)
        Me.gbMaster.Controls.Add(Me.lblBaseC)
        Me.gbMaster.Controls.Add(Me.lblBase24hOff)
        Me.gbMaster.Controls.Add(Me.lblBaseSOSOff)
        Me.gbMaster.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbMaster.Location = New System.Drawing.Point(3, 3)
        Me.gbMaster.Name = "gbMaster"
        Me.gbMaster.Size = New System.Drawing.Size(150, 56)
        Me.gbMaster.TabStop = False
        Me.gbMaster.Visible = False
        '
        'lblBaseZOff
        '
        Me.lblBaseZOff.BackColor = System.Drawing.Color.Red
        Me.lblBaseZOff.ForeColor = System.Drawing.Color.Black
        Me.lblBaseZOff.Location = New System.Drawing.Point(4, 12)
        Me.lblBaseZOff.Name = "lblBaseZOff"
        Me.lblBaseZOff.Size = New System.Drawing.Size(92, 18)
        Me.lblBaseZOff.Text = "Zona"
        '
        'cmbBase
        '
        Me.cmbBase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBase.FormattingEnabled = True
        Me.cmbBase.Items.AddRange(New Object() {"  0", "  1", "  2", "  3", "  4", "  5", "  6", "  7", "  8", "  9", " 10", " 11", " 12", " 13", " 14", " 15", " 16"})
        Me.cmbBase.Location = New System.Drawing.Point(98, 11)
        Me.cmbBase.Name = "cmbBase"
        Me.cmbBase.Size = New System.Drawing.Size(48, 20)
        '
        'lblBaseA
        '
        Me.lblBaseA.BackColor = System.Drawing.Color.Red
        Me.lblBaseA.Location = New System.Drawing.Point(4, 34)
        Me.lblBaseA.Name = "lblBaseA"
        Me.lblBaseA.Size = New System.Drawing.Size(18, 18)
        Me.lblBaseA.Text = "A"
        '
        'lblBaseB
        '
        Me.lblBaseB.BackColor = System.Drawing.Color.LimeGreen
        Me.lblBaseB.Location = New System.Drawing.Point(24, 34)
        Me.lblBaseB.Name = "lblBaseB"
        Me.lblBaseB.Size = New System.Drawing.Size(18, 18)
        Me.lblBaseB.Text = "B"
        '
        'lblBaseC
        '
        Me.lblBaseC.BackColor = System.Drawing.Color.Yellow
        Me.lblBaseC.Location = New System.Drawing.Point(44, 34)
        Me.lblBaseC.Name = "lblBaseC"
        Me.lblBaseC.Size = New System.Drawing.Size(18, 18)
        Me.lblBaseC.Text = "C"
        '
        'lblBase24hOff
        '
        Me.lblBase24hOff.BackColor = System.Drawing.Color.Red
        Me.lblBase24hOff.Location = New System.Drawing.Point(64, 34)
        Me.lblBase24hOff.Name = "lblBase24hOff"
        Me.lblBase24hOff.Size = New System.Drawing.Size(44, 18)
        Me.lblBase24hOff.Text = "24 ORE"
        '
        'lblBaseSOSOff
        '
        Me.lblBaseSOSOff.BackColor = System.Drawing.Color.Red
        Me.lblBaseSOSOff.Location = New System.Drawing.Point(110, 34)
        Me.lblBaseSOSOff.Name = "lblBaseSOSOff"
        Me.lblBaseSOSOff.Size = New System.Drawing.Size(36, 18)
        Me.lblBaseSOSOff.Text = "SOS"
        '
        'pnlWaitLearn
        '
        Me.pnlWaitLearn.BackColor = System.Drawing.Color.Crimson
        Me.pnlWaitLearn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlWaitLearn.Controls.Add(Me.lblLearn)
        Me.pnlWaitLearn.Controls.Add(Me.btnStopLearn)
        Me.pnlWaitLearn.Location = New System.Drawing.Point(318, 180)
        Me.pnlWaitLearn.Name = "pnlWaitLearn"
        Me.pnlWaitLearn.Size = New System.Drawing.Size(453, 115)
        Me.pnlWaitLearn.Visible = False
        '
        'lblLearn
        '
        Me.lblLearn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLearn.ForeColor = System.Drawing.Color.Yellow
        Me.lblLearn.Location = New System.Drawing.Point(30, 9)
        Me.lblLearn.Name = "lblLearn"
        Me.lblLearn.Size = New System.Drawing.Size(390, 50)
        Me.lblLearn.Text = "APPRENDIMENTO SENSORE WIRELESS IN CORSO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "...Far apprendere il nuovo codice entro 30 secondi..."
        Me.lblLearn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnStopLearn
        '
        Me.btnStopLearn.BackColor = System.Drawing.Color.White
        Me.btnStopLearn.Location = New System.Drawing.Point(165, 70)
        Me.btnStopLearn.Name = "btnStopLearn"
        Me.btnStopLearn.Size = New System.Drawing.Size(119, 26)
        Me.btnStopLearn.Text = "Fine Attesa"
        Me.ToolTip1.SetToolTip(Me.btnStopLearn, "Conferma i nuovi parametri programmati")
        Me.btnStopLearn.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Panel6)
        Me.Panel2.Controls.Add(Me.Panel18)
        Me.Panel2.Controls.Add(Me.Panel8)
        Me.Panel2.Location = New System.Drawing.Point(5, 492)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1090, 265)
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Controls.Add(Me.txtSensorNumber)
        Me.Panel1.Controls.Add(Me.Label42)
        Me.Panel1.Controls.Add(Me.txtSensorName)
        Me.Panel1.Controls.Add(Me.Label50)
        Me.Panel1.Controls.Add(Me.cbxMode)
        Me.Panel1.Controls.Add(Me.Label135)
        Me.Panel1.Controls.Add(Me.cbxFunction)
        Me.Panel1.Controls.Add(Me.Label136)
        Me.Panel1.Controls.Add(Me.txtSensorAnd)
        Me.Panel1.Controls.Add(Me.Label46)
        Me.Panel1.Controls.Add(Me.txtSensorCode)
        Me.Panel1.Controls.Add(Me.Label248)
        Me.Panel1.Controls.Add(Me.txtTimeON)
        Me.Panel1.Controls.Add(Me.Label129)
        Me.Panel1.Controls.Add(Me.txtTimeOFF)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.lblMarcaSensori)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(420, 228)
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(5, 8)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(100, 18)
        Me.Label41.Text = "N° Zona"
        '
        'txtSensorNumber
        '
        Me.txtSensorNumber.Location = New System.Drawing.Point(110, 5)
        Me.txtSensorNumber.Name = "txtSensorNumber"
        Me.txtSensorNumber.ReadOnly = True
        Me.txtSensorNumber.Size = New System.Drawing.Size(50, 20)
        Me.txtSensorNumber.Text = "1"
        Me.ToolTip1.SetToolTip(Me.txtSensorNumber, "Zona selezionata nel sinottico")
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(5, 36)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(100, 18)
        Me.Label42.Text = "Nome"
        '
        'txtSensorName
        '
        Me.txtSensorName.Location = New System.Drawing.Point(110, 33)
        Me.txtSensorName.Name = "txtSensorName"
        Me.txtSensorName.Size = New System.Drawing.Size(200, 20)
        Me.ToolTip1.SetToolTip(Me.txtSensorName, "Max. 16 caratteri")
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(5, 64)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(100, 18)
        Me.Label50.Text = "Operatività"
        '
        'cbxMode
        '
        Me.cbxMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxMode.FormattingEnabled = True
        Me.cbxMode.Items.AddRange(New Object() {"DISABILITATO", "Normalmente CHIUSO", "Normalmente APERTO", "Bilanciato", "Switch", "Wireless"})
        Me.cbxMode.Location = New System.Drawing.Point(110, 61)
        Me.cbxMode.Name = "cbxMode"
        Me.cbxMode.Size = New System.Drawing.Size(200, 21)
        '
        'Label135
        '
        Me.Label135.Location = New System.Drawing.Point(5, 92)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(100, 18)
        Me.Label135.Text = "Impiego"
        '
        'cbxFunction
        '
        Me.cbxFunction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxFunction.FormattingEnabled = True
        Me.cbxFunction.Items.AddRange(New Object() {"CONDIZIONATO", "24 ORE", "Inseritore Toggle", "Inseritore Statico", "Panico"})
        Me.cbxFunction.Location = New System.Drawing.Point(110, 89)
        Me.cbxFunction.Name = "cbxFunction"
        Me.cbxFunction.Size = New System.Drawing.Size(200, 21)
        '
        'Label136
        '
        Me.Label136.Location = New System.Drawing.Point(5, 120)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(100, 18)
        Me.Label136.Text = "Zona in AND"
        '
        'txtSensorAnd
        '
        Me.txtSensorAnd.Location = New System.Drawing.Point(110, 117)
        Me.txtSensorAnd.Name = "txtSensorAnd"
        Me.txtSensorAnd.Size = New System.Drawing.Size(50, 20)
        Me.ToolTip1.SetToolTip(Me.txtSensorAnd, "Zona in AND (0 = nessuna)")
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(5, 148)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(100, 18)
        Me.Label46.Text = "Codice Contact-ID"
        '
        'txtSensorCode
        '
        Me.txtSensorCode.Location = New System.Drawing.Point(110, 145)
        Me.txtSensorCode.Name = "txtSensorCode"
        Me.txtSensorCode.Size = New System.Drawing.Size(50, 20)
        Me.ToolTip1.SetToolTip(Me.txtSensorCode, "Codice tra 100 e 999")
        '
        'Label248
        '
        Me.Label248.Location = New System.Drawing.Point(5, 176)
        Me.Label248.Name = "Label248"
        Me.Label248.Size = New System.Drawing.Size(100, 18)
        Me.Label248.Text = "Filtro ON (sec.)"
        '
        'txtTimeON
        '
        Me.txtTimeON.Location = New System.Drawing.Point(110, 173)
        Me.txtTimeON.Name = "txtTimeON"
        Me.txtTimeON.Size = New System.Drawing.Size(50, 20)
        Me.ToolTip1.SetToolTip(Me.txtTimeON, "Max. 360")
        '
        'Label129
        '
        Me.Label129.Location = New System.Drawing.Point(5, 204)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(100, 18)
        Me.Label129.Text = "Filtro OFF (sec.)"
        '
        'txtTimeOFF
        '
        Me.txtTimeOFF.Location = New System.Drawing.Point(110, 201)
        Me.txtTimeOFF.Name = "txtTimeOFF"
        Me.txtTimeOFF.Size = New System.Drawing.Size(50, 20)
        Me.ToolTip1.SetToolTip(Me.txtTimeOFF, "Max. 360")
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(200, 120)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 18)
        Me.Label6.Text = "Marca sensori:"
        '
        'lblMarcaSensori
        '
        Me.lblMarcaSensori.Location = New System.Drawing.Point(300, 120)
        Me.lblMarcaSensori.Name = "lblMarcaSensori"
        Me.lblMarcaSensori.Size = New System.Drawing.Size(110, 18)
        Me.lblMarcaSensori.Text = "-"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.myClbOption)
        Me.Panel3.Controls.Add(Me.chkTxImpianto)
        Me.Panel3.Location = New System.Drawing.Point(425, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(220, 228)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(5, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(208, 18)
        Me.Label8.Text = "Opzioni della zona"
        '
        'myClbOption
        '
        Me.myClbOption.CheckOnClick = True
        Me.myClbOption.FormattingEnabled = True
        Me.myClbOption.Items.AddRange(New Object() {"Attiva Relay", "Attiva Sirena Esterna", "Attiva Sirena Interna", "Trasmetti Comparsa", "Trasmetti Ripristino", "Ritardo Ingresso", "Ritardo Uscita", "Supervisione", "Din Don"})
        Me.myClbOption.Location = New System.Drawing.Point(5, 25)
        Me.myClbOption.Name = "myClbOption"
        Me.myClbOption.Size = New System.Drawing.Size(208, 154)
        '
        'chkTxImpianto
        '
        Me.chkTxImpianto.Location = New System.Drawing.Point(5, 195)
        Me.chkTxImpianto.Name = "chkTxImpianto"
        Me.chkTxImpianto.Size = New System.Drawing.Size(208, 24)
        Me.chkTxImpianto.Text = "Notifica Inserimento/Disinserimento"
        Me.chkTxImpianto.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.txtNumberDevice)
        Me.Panel4.Controls.Add(Me.btnLearn)
        Me.Panel4.Location = New System.Drawing.Point(650, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(200, 110)
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(5, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(188, 32)
        Me.Label9.Text = "APPRENDIMENTO SENSORE WIRELESS"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(5, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 18)
        Me.Label7.Text = "N° Zona:"
        '
        'txtNumberDevice
        '
        Me.txtNumberDevice.Location = New System.Drawing.Point(80, 42)
        Me.txtNumberDevice.Name = "txtNumberDevice"
        Me.txtNumberDevice.Size = New System.Drawing.Size(50, 20)
        Me.ToolTip1.SetToolTip(Me.txtNumberDevice, "Numero della Zona wireless da apprendere")
        '
        'btnLearn
        '
        Me.btnLearn.Location = New System.Drawing.Point(5, 72)
        Me.btnLearn.Name = "btnLearn"
        Me.btnLearn.Size = New System.Drawing.Size(188, 30)
        Me.btnLearn.Text = "Apprendi"
        Me.btnLearn.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Controls.Add(Me.Label12)
        Me.Panel6.Controls.Add(Me.Label13)
        Me.Panel6.Controls.Add(Me.Label14)
        Me.Panel6.Location = New System.Drawing.Point(650, 115)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(200, 113)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(5, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(188, 18)
        Me.Label5.Text = "Legenda"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.LimeGreen
        Me.Label12.Location = New System.Drawing.Point(5, 28)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(188, 20)
        Me.Label12.Text = "Zona abilitata / Area in OR"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Yellow
        Me.Label13.Location = New System.Drawing.Point(5, 52)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(188, 20)
        Me.Label13.Text = "Area in AND"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(5, 76)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(188, 20)
        Me.Label14.Text = "Zona disabilitata / Area non assegnata"
        '
        'Panel18
        '
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel18.Controls.Add(Me.gpbxToDunia)
        Me.Panel18.Controls.Add(Me.gpbxToPerseo)
        Me.Panel18.Controls.Add(Me.btnAlert)
        Me.Panel18.Controls.Add(Me.Button6)
        Me.Panel18.Location = New System.Drawing.Point(855, 0)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(233, 228)
        '
        'gpbxToDunia
        '
        Me.gpbxToDunia.Controls.Add(Me.Panel5)
        Me.gpbxToDunia.Location = New System.Drawing.Point(3, 3)
        Me.gpbxToDunia.Name = "gpbxToDunia"
        Me.gpbxToDunia.Size = New System.Drawing.Size(225, 150)
        Me.gpbxToDunia.TabStop = False
        Me.gpbxToDunia.Text = "Ingressi riservati"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.chkImpDunia)
        Me.Panel5.Controls.Add(Me.chkPanicDunia)
        Me.Panel5.Location = New System.Drawing.Point(3, 18)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(219, 128)
        '
        'chkImpDunia
        '
        Me.chkImpDunia.Location = New System.Drawing.Point(3, 5)
        Me.chkImpDunia.Name = "chkImpDunia"
        Me.chkImpDunia.Size = New System.Drawing.Size(210, 24)
        Me.chkImpDunia.Text = "Stato Impianto su Ingresso 1"
        Me.chkImpDunia.UseVisualStyleBackColor = True
        '
        'chkPanicDunia
        '
        Me.chkPanicDunia.Location = New System.Drawing.Point(3, 35)
        Me.chkPanicDunia.Name = "chkPanicDunia"
        Me.chkPanicDunia.Size = New System.Drawing.Size(210, 24)
        Me.chkPanicDunia.Text = "Panico su Ingresso 2"
        Me.chkPanicDunia.UseVisualStyleBackColor = True
        '
        'gpbxToPerseo
        '
        Me.gpbxToPerseo.Controls.Add(Me.Panel7)
        Me.gpbxToPerseo.Location = New System.Drawing.Point(3, 3)
        Me.gpbxToPerseo.Name = "gpbxToPerseo"
        Me.gpbxToPerseo.Size = New System.Drawing.Size(225, 150)
        Me.gpbxToPerseo.TabStop = False
        Me.gpbxToPerseo.Text = "Ingressi virtuali"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label1)
        Me.Panel7.Controls.Add(Me.cmbA)
        Me.Panel7.Controls.Add(Me.Label18)
        Me.Panel7.Controls.Add(Me.cmbB)
        Me.Panel7.Controls.Add(Me.Label23)
        Me.Panel7.Controls.Add(Me.cmbC)
        Me.Panel7.Controls.Add(Me.Label228)
        Me.Panel7.Controls.Add(Me.cmbPanicPerseo)
        Me.Panel7.Controls.Add(Me.Label230)
        Me.Panel7.Controls.Add(Me.cmbTampintPerseo)
        Me.Panel7.Controls.Add(Me.Label236)
        Me.Panel7.Controls.Add(Me.cmbTampextPerseo)
        Me.Panel7.Location = New System.Drawing.Point(3, 18)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(219, 128)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 16)
        Me.Label1.Text = "Area A"
        '
        'cmbA
        '
        Me.cmbA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbA.FormattingEnabled = True
        Me.cmbA.Items.AddRange(New Object() {"  0", "  1", "  2", "  3", "  4", "  5", "  6", "  7", "  8", "  9", " 10", " 11", " 12", " 13", " 14", " 15", " 16"})
        Me.cmbA.Location = New System.Drawing.Point(3, 19)
        Me.cmbA.Name = "cmbA"
        Me.cmbA.Size = New System.Drawing.Size(58, 21)
        Me.ToolTip1.SetToolTip(Me.cmbA, "Ingresso virtuale (0 = nessuno)")
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(111, 3)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(100, 16)
        Me.Label18.Text = "Area B"
        '
        'cmbB
        '
        Me.cmbB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbB.FormattingEnabled = True
        Me.cmbB.Items.AddRange(New Object() {"  0", "  1", "  2", "  3", "  4", "  5", "  6", "  7", "  8", "  9", " 10", " 11", " 12", " 13", " 14", " 15", " 16"})
        Me.cmbB.Location = New System.Drawing.Point(111, 19)
        Me.cmbB.Name = "cmbB"
        Me.cmbB.Size = New System.Drawing.Size(58, 21)
        Me.ToolTip1.SetToolTip(Me.cmbB, "Ingresso virtuale (0 = nessuno)")
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(3, 43)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(100, 16)
        Me.Label23.Text = "Area C"
        '
        'cmbC
        '
        Me.cmbC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbC.FormattingEnabled = True
        Me.cmbC.Items.AddRange(New Object() {"  0", "  1", "  2", "  3", "  4", "  5", "  6", "  7", "  8", "  9", " 10", " 11", " 12", " 13", " 14", " 15", " 16"})
        Me.cmbC.Location = New System.Drawing.Point(3, 59)
        Me.cmbC.Name = "cmbC"
        Me.cmbC.Size = New System.Drawing.Size(58, 21)
        Me.ToolTip1.SetToolTip(Me.cmbC, "Ingresso virtuale (0 = nessuno)")
        '
        'Label228
        '
        Me.Label228.Location = New System.Drawing.Point(111, 43)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New System.Drawing.Size(100, 16)
        Me.Label228.Text = "Panico"
        '
        'cmbPanicPerseo
        '
        Me.cmbPanicPerseo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPanicPerseo.FormattingEnabled = True
        Me.cmbPanicPerseo.Items.AddRange(New Object() {"  0", "  1", "  2", "  3", "  4", "  5", "  6", "  7", "  8", "  9", " 10", " 11", " 12", " 13", " 14", " 15", " 16"})
        Me.cmbPanicPerseo.Location = New System.Drawing.Point(111, 59)
        Me.cmbPanicPerseo.Name = "cmbPanicPerseo"
        Me.cmbPanicPerseo.Size = New System.Drawing.Size(58, 21)
        Me.ToolTip1.SetToolTip(Me.cmbPanicPerseo, "Ingresso virtuale (0 = nessuno)")
        '
        'Label230
        '
        Me.Label230.Location = New System.Drawing.Point(3, 83)
        Me.Label230.Name = "Label230"
        Me.Label230.Size = New System.Drawing.Size(100, 16)
        Me.Label230.Text = "Tamper Interno"
        '
        'cmbTampintPerseo
        '
        Me.cmbTampintPerseo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTampintPerseo.FormattingEnabled = True
        Me.cmbTampintPerseo.Items.AddRange(New Object() {"  0", "  1", "  2", "  3", "  4", "  5", "  6", "  7", "  8", "  9", " 10", " 11", " 12", " 13", " 14", " 15", " 16"})
        Me.cmbTampintPerseo.Location = New System.Drawing.Point(3, 99)
        Me.cmbTampintPerseo.Name = "cmbTampintPerseo"
        Me.cmbTampintPerseo.Size = New System.Drawing.Size(58, 21)
        Me.ToolTip1.SetToolTip(Me.cmbTampintPerseo, "Ingresso virtuale (0 = nessuno)")
        '
        'Label236
        '
        Me.Label236.Location = New System.Drawing.Point(111, 83)
        Me.Label236.Name = "Label236"
        Me.Label236.Size = New System.Drawing.Size(100, 16)
        Me.Label236.Text = "Tamper Esterno"
        '
        'cmbTampextPerseo
        '
        Me.cmbTampextPerseo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTampextPerseo.FormattingEnabled = True
        Me.cmbTampextPerseo.Items.AddRange(New Object() {"  0", "  1", "  2", "  3", "  4", "  5", "  6", "  7", "  8", "  9", " 10", " 11", " 12", " 13", " 14", " 15", " 16"})
        Me.cmbTampextPerseo.Location = New System.Drawing.Point(111, 99)
        Me.cmbTampextPerseo.Name = "cmbTampextPerseo"
        Me.cmbTampextPerseo.Size = New System.Drawing.Size(58, 21)
        Me.ToolTip1.SetToolTip(Me.cmbTampextPerseo, "Ingresso virtuale (0 = nessuno)")
        '
        'btnAlert
        '
        Me.btnAlert.Location = New System.Drawing.Point(3, 160)
        Me.btnAlert.Name = "btnAlert"
        Me.btnAlert.Size = New System.Drawing.Size(110, 28)
        Me.btnAlert.Text = "Duplicati"
        Me.ToolTip1.SetToolTip(Me.btnAlert, "Ingressi virtuali sovrapposti a zone locali")
        Me.btnAlert.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(118, 160)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(110, 28)
        Me.Button6.Text = "Codici Contact-ID"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.btnReload)
        Me.Panel8.Controls.Add(Me.btnConferma)
        Me.Panel8.Controls.Add(Me.btnOk)
        Me.Panel8.Location = New System.Drawing.Point(0, 232)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1088, 32)
        '
        'btnReload
        '
        Me.btnReload.Location = New System.Drawing.Point(3, 2)
        Me.btnReload.Name = "btnReload"
        Me.btnReload.Size = New System.Drawing.Size(150, 28)
        Me.btnReload.Text = "Rileggi"
        Me.ToolTip1.SetToolTip(Me.btnReload, "Rilegge i parametri dalla periferica")
        Me.btnReload.UseVisualStyleBackColor = True
        '
        'btnConferma
        '
        Me.btnConferma.Location = New System.Drawing.Point(160, 2)
        Me.btnConferma.Name = "btnConferma"
        Me.btnConferma.Size = New System.Drawing.Size(150, 28)
        Me.btnConferma.Text = "Conferma"
        Me.ToolTip1.SetToolTip(Me.btnConferma, "Conferma le zone nei parametri, senza scriverle nella periferica")
        Me.btnConferma.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(317, 2)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(150, 28)
        Me.btnOk.Text = "Scrivi"
        Me.ToolTip1.SetToolTip(Me.btnOk, "Scrive le zone nella periferica")
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(995, 762)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 28)
        Me.btnClose.Text = "Chiudi"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'pnlCentrale
        '
        Me.pnlCentrale.Controls.Add(Me.btnClearIndici)
        Me.pnlCentrale.Controls.Add(Me.ComboBox1)
        Me.pnlCentrale.Controls.Add(Me.Label3)
        Me.pnlCentrale.Controls.Add(Me.Label4)
        Me.pnlCentrale.Controls.Add(Me.Label20)
        Me.pnlCentrale.Controls.Add(Me.Label21)
        Me.pnlCentrale.Controls.Add(Me.Label22)
        Me.pnlCentrale.Controls.Add(Me.Label24)
        Me.pnlCentrale.Controls.Add(Me.Label25)
        Me.pnlCentrale.Controls.Add(Me.Label26)
        Me.pnlCentrale.Controls.Add(Me.Label27)
        Me.pnlCentrale.Controls.Add(Me.Label28)
        Me.pnlCentrale.Controls.Add(Me.Label29)
        Me.pnlCentrale.Controls.Add(Me.Label30)
        Me.pnlCentrale.Controls.Add(Me.Label31)
        Me.pnlCentrale.Controls.Add(Me.Label32)
        Me.pnlCentrale.Location = New System.Drawing.Point(5, 762)
        Me.pnlCentrale.Name = "pnlCentrale"
        Me.pnlCentrale.Size = New System.Drawing.Size(600, 28)
        Me.pnlCentrale.Visible = False
        '
        'btnClearIndici
        '
        Me.btnClearIndici.Location = New System.Drawing.Point(0, 0)
        Me.btnClearIndici.Name = "btnClearIndici"
        Me.btnClearIndici.Size = New System.Drawing.Size(80, 24)
        Me.btnClearIndici.Text = "btnClearIndici"
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(85, 0)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(60, 21)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(150, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 13)
        Me.Label3.Text = "Label3"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(180, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 13)
        Me.Label4.Text = "Label4"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(210, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(25, 13)
        Me.Label20.Text = "Label20"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(240, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(25, 13)
        Me.Label21.Text = "Label21"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(270, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(25, 13)
        Me.Label22.Text = "Label22"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(300, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(25, 13)
        Me.Label24.Text = "Label24"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(330, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(25, 13)
        Me.Label25.Text = "Label25"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(360, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(25, 13)
        Me.Label26.Text = "Label26"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(390, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(25, 13)
        Me.Label27.Text = "Label27"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(420, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(25, 13)
        Me.Label28.Text = "Label28"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(450, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(25, 13)
        Me.Label29.Text = "Label29"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(480, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(25, 13)
        Me.Label30.Text = "Label30"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(510, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(25, 13)
        Me.Label31.Text = "Label31"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(540, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(25, 13)
        Me.Label32.Text = "Label32"
        '
        'formZone
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1100, 795)
        Me.Controls.Add(Me.pnlWaitLearn)
        Me.Controls.Add(Me.pnlZone)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.pnlCentrale)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "formZone"
        Me.Text = "AREE E ZONE"
        Me.pnlZone.ResumeLayout(False)
        Me.gbMaster.ResumeLayout(False)
        Me.pnlWaitLearn.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.gpbxToDunia.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.gpbxToPerseo.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.pnlCentrale.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
