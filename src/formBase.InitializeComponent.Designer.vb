Partial Class formBase
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btnUsb_Blue = New System.Windows.Forms.Button()
        Me.dg = New System.Windows.Forms.Panel()
        Me.txtIP = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPortDevice = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lsbIP = New System.Windows.Forms.ComboBox()
        Me.btnSocket = New System.Windows.Forms.Button()
        Me.chkReset = New System.Windows.Forms.CheckBox()
        Me.txtForReset = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.btnInOut = New System.Windows.Forms.Button()
        Me.pnlSelectService = New System.Windows.Forms.Panel()
        Me.btnClearModif = New System.Windows.Forms.Button()
        Me.btnSIlent = New System.Windows.Forms.Button()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtTarget = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtV8 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtV7 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtV6 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtV5 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtV4 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtV3 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtV2 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtV1 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtlng = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtnitem = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtix = New System.Windows.Forms.TextBox()
        Me.btnWrTarget = New System.Windows.Forms.Button()
        Me.btnRdTarget = New System.Windows.Forms.Button()
        Me.chkStringa = New System.Windows.Forms.CheckBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.txtStringTarget = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.txtlbk1 = New System.Windows.Forms.TextBox()
        Me.txtlbk5 = New System.Windows.Forms.TextBox()
        Me.txtlbk4 = New System.Windows.Forms.TextBox()
        Me.txtlbk3 = New System.Windows.Forms.TextBox()
        Me.txtlbk2 = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtSopRing = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txtBattScar = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.txtBattDead = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnUsb_Gray = New System.Windows.Forms.Button()
        Me.btnWeb_Gray = New System.Windows.Forms.Button()
        Me.pnlInOut = New System.Windows.Forms.Panel()
        Me.chkSendJammer = New System.Windows.Forms.CheckBox()
        Me.chkSendLan = New System.Windows.Forms.CheckBox()
        Me.chkSendRete = New System.Windows.Forms.CheckBox()
        Me.chkSendReset = New System.Windows.Forms.CheckBox()
        Me.chkSendBatt = New System.Windows.Forms.CheckBox()
        Me.txtFiltraRete = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.gpbxGsm = New System.Windows.Forms.GroupBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.txtTime = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.txtDutyRicar = New System.Windows.Forms.TextBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.txtBattTest = New System.Windows.Forms.TextBox()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.txtNote3 = New System.Windows.Forms.TextBox()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.txtNote2 = New System.Windows.Forms.TextBox()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.txtNote1 = New System.Windows.Forms.TextBox()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.txtNote0 = New System.Windows.Forms.TextBox()
        Me.chkDeregistrato = New System.Windows.Forms.CheckBox()
        Me.cbUser = New System.Windows.Forms.ComboBox()
        Me.chkAlarmOn = New System.Windows.Forms.CheckBox()
        Me.chkAlarmOff = New System.Windows.Forms.CheckBox()
        Me.chkTxCredit = New System.Windows.Forms.CheckBox()
        Me.chkDiagLineOn = New System.Windows.Forms.CheckBox()
        Me.chkDiagOn = New System.Windows.Forms.CheckBox()
        Me.chkImpOff = New System.Windows.Forms.CheckBox()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.chkImpOn = New System.Windows.Forms.CheckBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.chkDiagOff = New System.Windows.Forms.CheckBox()
        Me.chkSosOff = New System.Windows.Forms.CheckBox()
        Me.chkSosOn = New System.Windows.Forms.CheckBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.gbxSwitch = New System.Windows.Forms.GroupBox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.txtNumSwitch = New System.Windows.Forms.TextBox()
        Me.rbLower = New System.Windows.Forms.RadioButton()
        Me.rbNormal = New System.Windows.Forms.RadioButton()
        Me.rbOff = New System.Windows.Forms.RadioButton()
        Me.chkRingOut = New System.Windows.Forms.CheckBox()
        Me.chkRingIn = New System.Windows.Forms.CheckBox()
        Me.gbxAcustic = New System.Windows.Forms.GroupBox()
        Me.txtLevelBuzz = New System.Windows.Forms.TextBox()
        Me.txtLevelSir = New System.Windows.Forms.TextBox()
        Me.gbxLevel = New System.Windows.Forms.GroupBox()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.GroupBox30 = New System.Windows.Forms.GroupBox()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.txtRPTO = New System.Windows.Forms.TextBox()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.pnlUpLoad = New System.Windows.Forms.Panel()
        Me.lblWarnUpLoad = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.txtOffsetUpLoad = New System.Windows.Forms.TextBox()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.txtTOUpLoad = New System.Windows.Forms.TextBox()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.txtBlockFileUp = New System.Windows.Forms.TextBox()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.txtFileLength = New System.Windows.Forms.TextBox()
        Me.btnCloseUpLoad = New System.Windows.Forms.Button()
        Me.btnStartUpLoad = New System.Windows.Forms.Button()
        Me.btnSelectFIle = New System.Windows.Forms.Button()
        Me.btnSendU = New System.Windows.Forms.Button()
        Me.dgrEv = New System.Windows.Forms.DataGridView()
        Me.btnListIP = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.txtMaxTime = New System.Windows.Forms.TextBox()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.txtTImeQueue = New System.Windows.Forms.TextBox()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.txtCountLoop = New System.Windows.Forms.TextBox()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label183 = New System.Windows.Forms.Label()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.btnWriteOutput = New System.Windows.Forms.Button()
        Me.cmbOutput = New System.Windows.Forms.ComboBox()
        Me.lblURef = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.btnSetOutPari = New System.Windows.Forms.Button()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.btnSollecito = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Label154 = New System.Windows.Forms.Label()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.btnSetOutDispari = New System.Windows.Forms.Button()
        Me.btnPublicIp = New System.Windows.Forms.Button()
        Me.txtPublicIp = New System.Windows.Forms.TextBox()
        Me.pnlComandoAree = New System.Windows.Forms.Panel()
        Me.btnGlobal = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblACFilter = New System.Windows.Forms.Label()
        Me.lblDebug = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.rbT = New System.Windows.Forms.RadioButton()
        Me.rbU = New System.Windows.Forms.RadioButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.lblGPRS = New System.Windows.Forms.Label()
        Me.lblLAN = New System.Windows.Forms.Label()
        Me.lblSIGNAL = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.chkDeregModem = New System.Windows.Forms.CheckBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.pnlLight = New System.Windows.Forms.Panel()
        Me.gbx1 = New System.Windows.Forms.GroupBox()
        Me.gbx3 = New System.Windows.Forms.GroupBox()
        Me.gbx2 = New System.Windows.Forms.GroupBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.gbx4 = New System.Windows.Forms.GroupBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.chkNoAudio4 = New System.Windows.Forms.CheckBox()
        Me.Label189 = New System.Windows.Forms.Label()
        Me.lblInput7 = New System.Windows.Forms.Label()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.lblInput6 = New System.Windows.Forms.Label()
        Me.Label193 = New System.Windows.Forms.Label()
        Me.lblInput5 = New System.Windows.Forms.Label()
        Me.Label195 = New System.Windows.Forms.Label()
        Me.lblInput4 = New System.Windows.Forms.Label()
        Me.Label187 = New System.Windows.Forms.Label()
        Me.lblInput3 = New System.Windows.Forms.Label()
        Me.Label184 = New System.Windows.Forms.Label()
        Me.lblInput2 = New System.Windows.Forms.Label()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.lblInput1 = New System.Windows.Forms.Label()
        Me.Label178 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnViewID3 = New System.Windows.Forms.Button()
        Me.btnCloseId3 = New System.Windows.Forms.Button()
        Me.chkUpLoadForzato = New System.Windows.Forms.CheckBox()
        Me.chkTx16Ingressi = New System.Windows.Forms.CheckBox()
        Me.lblInput16 = New System.Windows.Forms.Label()
        Me.Label180 = New System.Windows.Forms.Label()
        Me.lblInput15 = New System.Windows.Forms.Label()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.lblInput14 = New System.Windows.Forms.Label()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.lblInput13 = New System.Windows.Forms.Label()
        Me.Label194 = New System.Windows.Forms.Label()
        Me.lblInput12 = New System.Windows.Forms.Label()
        Me.Label197 = New System.Windows.Forms.Label()
        Me.lblInput11 = New System.Windows.Forms.Label()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.lblInput10 = New System.Windows.Forms.Label()
        Me.Label201 = New System.Windows.Forms.Label()
        Me.lblInput9 = New System.Windows.Forms.Label()
        Me.Label203 = New System.Windows.Forms.Label()
        Me.btnAskSms = New System.Windows.Forms.Button()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btnApriTutte = New System.Windows.Forms.Button()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.pnlCollaudo = New System.Windows.Forms.Panel()
        Me.btnDisRelay = New System.Windows.Forms.Button()
        Me.btnAttRelay = New System.Windows.Forms.Button()
        Me.posPnlZone = New System.Windows.Forms.Panel()
        Me.posPnlIcon = New System.Windows.Forms.Panel()
        Me.posPnlOutput = New System.Windows.Forms.Panel()
        Me.posPnlAree = New System.Windows.Forms.Panel()
        Me.posPnlComAree = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.btnCollaudoRead = New System.Windows.Forms.Button()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.Label182 = New System.Windows.Forms.Label()
        Me.Label198 = New System.Windows.Forms.Label()
        Me.Label192 = New System.Windows.Forms.Label()
        Me.Label200 = New System.Windows.Forms.Label()
        Me.Label196 = New System.Windows.Forms.Label()
        Me.Label188 = New System.Windows.Forms.Label()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.lblPosPnlOut = New System.Windows.Forms.Label()
        Me.Label208 = New System.Windows.Forms.Label()
        Me.chkTxOnOff2 = New System.Windows.Forms.CheckBox()
        Me.txtPack = New System.Windows.Forms.Button()
        Me.btnInfoApn = New System.Windows.Forms.Button()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.txtMyPassword = New System.Windows.Forms.TextBox()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.pnlDiag = New System.Windows.Forms.Panel()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.lblSOSN = New System.Windows.Forms.Label()
        Me.lblTMPC = New System.Windows.Forms.Label()
        Me.lblBattY = New System.Windows.Forms.Label()
        Me.lbl220Y = New System.Windows.Forms.Label()
        Me.lblJ = New System.Windows.Forms.Label()
        Me.lblC0 = New System.Windows.Forms.Label()
        Me.lblL = New System.Windows.Forms.Label()
        Me.lbl220F = New System.Windows.Forms.Label()
        Me.lblS = New System.Windows.Forms.Label()
        Me.Label264 = New System.Windows.Forms.Label()
        Me.lbl220 = New System.Windows.Forms.Label()
        Me.lblBC = New System.Windows.Forms.Label()
        Me.lblTp = New System.Windows.Forms.Label()
        Me.lblJMMN = New System.Windows.Forms.Label()
        Me.lblLANY = New System.Windows.Forms.Label()
        Me.lblMODR = New System.Windows.Forms.Label()
        Me.lblCommunication = New System.Windows.Forms.Label()
        Me.btnDIAG = New System.Windows.Forms.Button()
        Me.lblJMMY = New System.Windows.Forms.Label()
        Me.lblMODD = New System.Windows.Forms.Label()
        Me.lblTMPA = New System.Windows.Forms.Label()
        Me.lbl220FY = New System.Windows.Forms.Label()
        Me.lblLANN = New System.Windows.Forms.Label()
        Me.lblSOSY = New System.Windows.Forms.Label()
        Me.lblBattN = New System.Windows.Forms.Label()
        Me.lbl220N = New System.Windows.Forms.Label()
        Me.lblposTstO = New System.Windows.Forms.Label()
        Me.pnlDIn = New System.Windows.Forms.Panel()
        Me.pnlDOut = New System.Windows.Forms.Panel()
        Me.lblC1 = New System.Windows.Forms.Label()
        Me.lblC2 = New System.Windows.Forms.Label()
        Me.lblC3 = New System.Windows.Forms.Label()
        Me.lblC4 = New System.Windows.Forms.Label()
        Me.lblCampo = New System.Windows.Forms.Label()
        Me.lbl220FN = New System.Windows.Forms.Label()
        Me.Label249 = New System.Windows.Forms.Label()
        Me.Label247 = New System.Windows.Forms.Label()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.lblTC = New System.Windows.Forms.Label()
        Me.lblTA = New System.Windows.Forms.Label()
        Me.lblTB = New System.Windows.Forms.Label()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.txtPwdUserLight = New System.Windows.Forms.TextBox()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.btnAlert = New System.Windows.Forms.Button()
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.Label205 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtCMMd = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.gpbxGprs = New System.Windows.Forms.GroupBox()
        Me.gpbxLan = New System.Windows.Forms.GroupBox()
        Me.txtTipoModem = New System.Windows.Forms.TextBox()
        Me.Label207 = New System.Windows.Forms.Label()
        Me.rbGenerico = New System.Windows.Forms.RadioButton()
        Me.rbSIM900 = New System.Windows.Forms.RadioButton()
        Me.rbSIM800F = New System.Windows.Forms.RadioButton()
        Me.rbSIM800C = New System.Windows.Forms.RadioButton()
        Me.btnLogOff = New System.Windows.Forms.Button()
        Me.lblON = New System.Windows.Forms.Label()
        Me.lblOff = New System.Windows.Forms.Label()
        Me.pcbSockOff = New System.Windows.Forms.PictureBox()
        Me.pnlTestIoT = New System.Windows.Forms.Panel()
        Me.Label234 = New System.Windows.Forms.Label()
        Me.Label206 = New System.Windows.Forms.Label()
        Me.btnTxNB = New System.Windows.Forms.Button()
        Me.txtntx = New System.Windows.Forms.TextBox()
        Me.Label237 = New System.Windows.Forms.Label()
        Me.txtidnb = New System.Windows.Forms.TextBox()
        Me.txtcid = New System.Windows.Forms.TextBox()
        Me.Label235 = New System.Windows.Forms.Label()
        Me.lblAT = New System.Windows.Forms.Label()
        Me.btnCloseIoT = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Panel32 = New System.Windows.Forms.Panel()
        Me.txtIDPACK = New System.Windows.Forms.TextBox()
        Me.btnSendIDPACK = New System.Windows.Forms.Button()
        Me.btnSendIDCODE = New System.Windows.Forms.Button()
        Me.Label240 = New System.Windows.Forms.Label()
        Me.Label238 = New System.Windows.Forms.Label()
        Me.btnCSQ = New System.Windows.Forms.Button()
        Me.txtAT = New System.Windows.Forms.TextBox()
        Me.pnlScan = New System.Windows.Forms.Panel()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.col0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col5 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.col2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtRispAT = New System.Windows.Forms.TextBox()
        Me.InfoAPNToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.btk5 = New System.Windows.Forms.Button()
        Me.btk4 = New System.Windows.Forms.Button()
        Me.btk3 = New System.Windows.Forms.Button()
        Me.btk2 = New System.Windows.Forms.Button()
        Me.btk1 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.rbReg = New System.Windows.Forms.RadioButton()
        Me.rbRssi = New System.Windows.Forms.RadioButton()
        Me.gpbxSpecial = New System.Windows.Forms.GroupBox()
        Me.rbVodafone = New System.Windows.Forms.RadioButton()
        Me.rbWind = New System.Windows.Forms.RadioButton()
        Me.rbTim = New System.Windows.Forms.RadioButton()
        Me.rbLCops = New System.Windows.Forms.RadioButton()
        Me.rbCops = New System.Windows.Forms.RadioButton()
        Me.rbGprs = New System.Windows.Forms.RadioButton()
        Me.btnAT = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.chkIOTSempre = New System.Windows.Forms.CheckBox()
        Me.Label226 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label241 = New System.Windows.Forms.Label()
        Me.chkNOExp1 = New System.Windows.Forms.CheckBox()
        Me.gpbxDati = New System.Windows.Forms.GroupBox()
        Me.chkNOExp2 = New System.Windows.Forms.CheckBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.Panel34 = New System.Windows.Forms.Panel()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.btnClearLight = New System.Windows.Forms.Button()
        Me.txtCodice = New System.Windows.Forms.TextBox()
        Me.lblRelease1 = New System.Windows.Forms.Label()
        Me.Panel37 = New System.Windows.Forms.Panel()
        Me.Panel39 = New System.Windows.Forms.Panel()
        Me.Panel38 = New System.Windows.Forms.Panel()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.CloseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel40 = New System.Windows.Forms.Panel()
        Me.tlsDatabase = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmLeggiPara = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSalvaPara = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmLeggiEv = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSalvaEv = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnConferma = New System.Windows.Forms.Button()
        Me.lblRiscrivi = New System.Windows.Forms.Label()
        Me.txtConfermaPin = New System.Windows.Forms.TextBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.chkMOTORE = New System.Windows.Forms.CheckBox()
        Me.dgw1 = New System.Windows.Forms.DataGridView()
        Me.InmodBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.InmodBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.btn24HNA = New System.Windows.Forms.Button()
        Me.btn24HNC = New System.Windows.Forms.Button()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Panel41 = New System.Windows.Forms.Panel()
        Me.btnScansione = New System.Windows.Forms.Button()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.btnDefaultIngressi = New System.Windows.Forms.Button()
        Me.btnUnoUno = New System.Windows.Forms.Button()
        Me.chkRiserva = New System.Windows.Forms.CheckBox()
        Me.gpbxToDunia = New System.Windows.Forms.GroupBox()
        Me.chkPanicDunia = New System.Windows.Forms.CheckBox()
        Me.chkImpDunia = New System.Windows.Forms.CheckBox()
        Me.gpbxToPerseo = New System.Windows.Forms.GroupBox()
        Me.Label230 = New System.Windows.Forms.Label()
        Me.Label209 = New System.Windows.Forms.Label()
        Me.Label228 = New System.Windows.Forms.Label()
        Me.Label236 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.cmbTampextPerseo = New System.Windows.Forms.ComboBox()
        Me.cmbTampintPerseo = New System.Windows.Forms.ComboBox()
        Me.cmbPanicPerseo = New System.Windows.Forms.ComboBox()
        Me.cmbImpPerseo = New System.Windows.Forms.ComboBox()
        Me.btnExpand = New System.Windows.Forms.Button()
        Me.btnReduce = New System.Windows.Forms.Button()
        Me.Panel42 = New System.Windows.Forms.Panel()
        Me.cmbCentrale = New System.Windows.Forms.ComboBox()
        Me.Panel43 = New System.Windows.Forms.Panel()
        Me.Label147 = New System.Windows.Forms.Label()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.dgwOut = New System.Windows.Forms.DataGridView()
        Me.btnAllOutOpen = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel44 = New System.Windows.Forms.Panel()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Panel36 = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.btnCLIENTI = New System.Windows.Forms.Button()
        Me.btnBattezza = New System.Windows.Forms.Button()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.gpbxArchivio = New System.Windows.Forms.GroupBox()
        Me.cbxClienti = New System.Windows.Forms.ComboBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.pnlCell = New System.Windows.Forms.Panel()
        Me.pnlEvent = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.btnInfoCID = New System.Windows.Forms.Button()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.gbTastiera = New System.Windows.Forms.GroupBox()
        Me.Panel28 = New System.Windows.Forms.Panel()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.lbl_Warning = New System.Windows.Forms.Label()
        Me.txtNumBlocco = New System.Windows.Forms.TextBox()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.chkEco = New System.Windows.Forms.CheckBox()
        Me.rb4G = New System.Windows.Forms.RadioButton()
        Me.txt4G = New System.Windows.Forms.TextBox()
        Me.Panel29 = New System.Windows.Forms.Panel()
        Me.pict4G = New System.Windows.Forms.PictureBox()
        Me.Label202 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Panel31 = New System.Windows.Forms.Panel()
        Me.Label211 = New System.Windows.Forms.Label()
        Me.Panel35 = New System.Windows.Forms.Panel()
        Me.lbl2G = New System.Windows.Forms.Label()
        Me.lbl4G = New System.Windows.Forms.Label()
        Me.Label213 = New System.Windows.Forms.Label()
        Me.btnCAMBIA = New System.Windows.Forms.Button()
        Me.pct4G = New System.Windows.Forms.PictureBox()
        Me.pct2G = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.Panel45 = New System.Windows.Forms.Panel()
        Me.Label212 = New System.Windows.Forms.Label()
        Me.Label214 = New System.Windows.Forms.Label()
        Me.Panel46 = New System.Windows.Forms.Panel()
        Me.Label210 = New System.Windows.Forms.Label()
        Me.txtblk0 = New System.Windows.Forms.TextBox()
        Me.Label215 = New System.Windows.Forms.Label()
        Me.pnlRelay = New System.Windows.Forms.Panel()
        Me.Label219 = New System.Windows.Forms.Label()
        Me.txtSmetti = New System.Windows.Forms.TextBox()
        Me.Label218 = New System.Windows.Forms.Label()
        Me.Label217 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tstComm = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsMnuSerialeLocale = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tstModem = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tstPrint = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TelitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tstGestore = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.VodafoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NdToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.labelTime = New System.Windows.Forms.Label()
        Me.btnReadTime = New System.Windows.Forms.Button()
        Me.btnBlackBox = New System.Windows.Forms.Button()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.ctmsZone = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.TabPageA = New System.Windows.Forms.TabPage()
        Me.TabPageB = New System.Windows.Forms.TabPage()
        Me.TabPageC = New System.Windows.Forms.TabPage()
        Me.pnlTypeDevice = New System.Windows.Forms.Panel()
        Me.btnWrite = New System.Windows.Forms.Button()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.tsmnu_openMonitor = New System.Windows.Forms.ToolStripMenuItem()
        Me.labelVersion = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblCode = New System.Windows.Forms.Label()
        Me.btnSync = New System.Windows.Forms.Button()
        Me.btnUser = New System.Windows.Forms.Button()
        Me.btnSetting = New System.Windows.Forms.Button()
        Me.txtDns = New System.Windows.Forms.TextBox()
        Me.txtGateway = New System.Windows.Forms.TextBox()
        Me.txtSubnet = New System.Windows.Forms.TextBox()
        Me.txtLanIp = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkEthernet = New System.Windows.Forms.CheckBox()
        Me.txtSmsToServer = New System.Windows.Forms.TextBox()
        Me.txtWinSmsServer = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtMaxGsmData = New System.Windows.Forms.TextBox()
        Me.txtWaitToRetry = New System.Windows.Forms.TextBox()
        Me.txtRetryGsm = New System.Windows.Forms.TextBox()
        Me.txtNoGsmData = New System.Windows.Forms.TextBox()
        Me.txtWaitGsmResponse = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtPhone1 = New System.Windows.Forms.TextBox()
        Me.txtPhone2 = New System.Windows.Forms.TextBox()
        Me.txtPhone4 = New System.Windows.Forms.TextBox()
        Me.txtPhone3 = New System.Windows.Forms.TextBox()
        Me.chkOnlyFromRubrica = New System.Windows.Forms.CheckBox()
        Me.chkData4 = New System.Windows.Forms.CheckBox()
        Me.chkSms4 = New System.Windows.Forms.CheckBox()
        Me.chkData3 = New System.Windows.Forms.CheckBox()
        Me.chkSms3 = New System.Windows.Forms.CheckBox()
        Me.chkData2 = New System.Windows.Forms.CheckBox()
        Me.chkSms2 = New System.Windows.Forms.CheckBox()
        Me.chkData1 = New System.Windows.Forms.CheckBox()
        Me.chkSms1 = New System.Windows.Forms.CheckBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.txtNoLanData = New System.Windows.Forms.TextBox()
        Me.txtLanKeepAlive = New System.Windows.Forms.TextBox()
        Me.txtMaxLanData = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.chkLanAlwaysOn = New System.Windows.Forms.CheckBox()
        Me.txtSopLan = New System.Windows.Forms.TextBox()
        Me.txtSopGprs = New System.Windows.Forms.TextBox()
        Me.txtSopGsm = New System.Windows.Forms.TextBox()
        Me.txtSopSms = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtPhoneUser = New System.Windows.Forms.TextBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.txtSms30g = New System.Windows.Forms.TextBox()
        Me.txtSms24h = New System.Windows.Forms.TextBox()
        Me.txtSms4h = New System.Windows.Forms.TextBox()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtCreditText = New System.Windows.Forms.TextBox()
        Me.txtGestore = New System.Windows.Forms.TextBox()
        Me.txtNumDay = New System.Windows.Forms.TextBox()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.gbxUserOption = New System.Windows.Forms.GroupBox()
        Me.chkUser1 = New System.Windows.Forms.CheckBox()
        Me.chkUser2 = New System.Windows.Forms.CheckBox()
        Me.chkUser3 = New System.Windows.Forms.CheckBox()
        Me.chkUser4 = New System.Windows.Forms.CheckBox()
        Me.chkUser5 = New System.Windows.Forms.CheckBox()
        Me.chkUser6 = New System.Windows.Forms.CheckBox()
        Me.chkUser7 = New System.Windows.Forms.CheckBox()
        Me.chkUser8 = New System.Windows.Forms.CheckBox()
        Me.chkUser9 = New System.Windows.Forms.CheckBox()
        Me.txtPwdUser = New System.Windows.Forms.TextBox()
        Me.txtNameUser = New System.Windows.Forms.TextBox()
        Me.cboNbrUser = New System.Windows.Forms.ComboBox()
        Me.txtPwdInstallatore = New System.Windows.Forms.TextBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblNumberUser = New System.Windows.Forms.Label()
        Me.btnClearPwdUser = New System.Windows.Forms.Button()
        Me.lblIdent = New System.Windows.Forms.Label()
        Me.pnlTest = New System.Windows.Forms.Panel()
        Me.pnlSirene = New System.Windows.Forms.Panel()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.lblSirExtAb = New System.Windows.Forms.Label()
        Me.lblRelAb = New System.Windows.Forms.Label()
        Me.lblSirIntAb = New System.Windows.Forms.Label()
        Me.txtlbk7 = New System.Windows.Forms.TextBox()
        Me.txtlbk6 = New System.Windows.Forms.TextBox()
        Me.btnSirOff = New System.Windows.Forms.Button()
        Me.btnSirOn = New System.Windows.Forms.Button()
        Me.labelStatusSirExt = New System.Windows.Forms.Label()
        Me.chkEnabRelay = New System.Windows.Forms.CheckBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.btnDisableSir = New System.Windows.Forms.Button()
        Me.labelStatusSirIn = New System.Windows.Forms.Label()
        Me.LabelStatusRelay = New System.Windows.Forms.Label()
        Me.chkEnabSirExt = New System.Windows.Forms.CheckBox()
        Me.chkEnabSirIn = New System.Windows.Forms.CheckBox()
        Me.btnEnableSir = New System.Windows.Forms.Button()
        Me.pnlStatusZone = New System.Windows.Forms.Panel()
        Me.lbl_StatusMaster = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lblTamper = New System.Windows.Forms.Label()
        Me.lblAC = New System.Windows.Forms.Label()
        Me.lblBatt = New System.Windows.Forms.Label()
        Me.btnSpegni = New System.Windows.Forms.Button()
        Me.bntInserisci = New System.Windows.Forms.Button()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.chkA = New System.Windows.Forms.CheckBox()
        Me.chkB = New System.Windows.Forms.CheckBox()
        Me.chkC = New System.Windows.Forms.CheckBox()
        Me.LabelC = New System.Windows.Forms.Label()
        Me.LabelB = New System.Windows.Forms.Label()
        Me.LabelA = New System.Windows.Forms.Label()
        Me.btnRead = New System.Windows.Forms.Button()
        Me.txtNumberZone = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.btnExclude = New System.Windows.Forms.Button()
        Me.btnInclude = New System.Windows.Forms.Button()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.rbClose = New System.Windows.Forms.RadioButton()
        Me.rbOpen = New System.Windows.Forms.RadioButton()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.lblSOS = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.pnlService = New System.Windows.Forms.Panel()
        Me.lblDataTime = New System.Windows.Forms.Label()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.rb1000 = New System.Windows.Forms.RadioButton()
        Me.rb600 = New System.Windows.Forms.RadioButton()
        Me.rb240 = New System.Windows.Forms.RadioButton()
        Me.btnReadEvents = New System.Windows.Forms.Button()
        Me.btnSendTime = New System.Windows.Forms.Button()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.rbMessage = New System.Windows.Forms.RadioButton()
        Me.rbEvents = New System.Windows.Forms.RadioButton()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtTimeMute = New System.Windows.Forms.TextBox()
        Me.btnUpLoadFw = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.TimerStart = New System.Windows.Forms.Timer(Me.components)
        Me.pnlApnIp = New System.Windows.Forms.Panel()
        Me.txtLocalPort2 = New System.Windows.Forms.TextBox()
        Me.txtRemPort2 = New System.Windows.Forms.TextBox()
        Me.txtIpServer2 = New System.Windows.Forms.TextBox()
        Me.txtIpServer1 = New System.Windows.Forms.TextBox()
        Me.txtLocalPort1 = New System.Windows.Forms.TextBox()
        Me.txtRemPort1 = New System.Windows.Forms.TextBox()
        Me.chkPriority = New System.Windows.Forms.CheckBox()
        Me.lblPortRem_1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.gbxMode = New System.Windows.Forms.GroupBox()
        Me.txtRetryIp = New System.Windows.Forms.TextBox()
        Me.txtWaitGprsConnect = New System.Windows.Forms.TextBox()
        Me.txtNoGprsData = New System.Windows.Forms.TextBox()
        Me.txtMaxGprsData = New System.Windows.Forms.TextBox()
        Me.lblRetry = New System.Windows.Forms.Label()
        Me.lblMaxExchange = New System.Windows.Forms.Label()
        Me.lblDurata = New System.Windows.Forms.Label()
        Me.btnInDefault = New System.Windows.Forms.CheckBox()
        Me.lblTimeMaxWait = New System.Windows.Forms.Label()
        Me.txtApn = New System.Windows.Forms.TextBox()
        Me.txtPin = New System.Windows.Forms.TextBox()
        Me.lblAPN = New System.Windows.Forms.Label()
        Me.lblPin = New System.Windows.Forms.Label()
        Me.chkModem = New System.Windows.Forms.CheckBox()
        Me.chkStopTx = New System.Windows.Forms.CheckBox()
        Me.chkTest = New System.Windows.Forms.CheckBox()
        Me.chkTxLowBattSens = New System.Windows.Forms.CheckBox()
        Me.chkTxExclude = New System.Windows.Forms.CheckBox()
        Me.chkTxFault = New System.Windows.Forms.CheckBox()
        Me.gbxTimeCycle = New System.Windows.Forms.GroupBox()
        Me.lblConsecutive = New System.Windows.Forms.Label()
        Me.txtNumNoLife = New System.Windows.Forms.TextBox()
        Me.lblCheckSurvive = New System.Windows.Forms.Label()
        Me.txtWirLife = New System.Windows.Forms.TextBox()
        Me.lblBefore = New System.Windows.Forms.Label()
        Me.txtAlarmExclude = New System.Windows.Forms.TextBox()
        Me.lblMaxCycle = New System.Windows.Forms.Label()
        Me.txtMaxCycle = New System.Windows.Forms.TextBox()
        Me.lblTimePause = New System.Windows.Forms.Label()
        Me.txtPause = New System.Windows.Forms.TextBox()
        Me.lblTimeAlarm = New System.Windows.Forms.Label()
        Me.txtCycle = New System.Windows.Forms.TextBox()
        Me.lblTimeOutput = New System.Windows.Forms.Label()
        Me.txtTimeOut = New System.Windows.Forms.TextBox()
        Me.lblTimeInput = New System.Windows.Forms.Label()
        Me.txtTimeIn = New System.Windows.Forms.TextBox()
        Me.pnlAree = New System.Windows.Forms.Panel()
        Me.pnl32Out = New System.Windows.Forms.Panel()
        Me.btnSynoptic = New System.Windows.Forms.Button()
        Me.btnWireless = New System.Windows.Forms.Button()
        Me.pnlUser = New System.Windows.Forms.Panel()
        Me.pnlSMS = New System.Windows.Forms.Panel()
        Me.rbID3X = New System.Windows.Forms.RadioButton()
        Me.rbID3 = New System.Windows.Forms.RadioButton()
        Me.txtGprsKeepAlive = New System.Windows.Forms.TextBox()
        Me.lblKeep = New System.Windows.Forms.Label()
        Me.chkGprsAlwaysOn = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkCentrale = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnlOut = New System.Windows.Forms.Panel()
        Me.lblRifPanel = New System.Windows.Forms.Label()
        Me.btnWeb_Color = New System.Windows.Forms.Button()
        Me.chkNoAudio3 = New System.Windows.Forms.CheckBox()
        Me.chkNoAudio2 = New System.Windows.Forms.CheckBox()
        Me.chkNoAudio1 = New System.Windows.Forms.CheckBox()
        Me.chkSpeedInsert = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnScanKeyb = New System.Windows.Forms.Button()
        Me.lblWarnScan = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.txtExp8 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.txtExp7 = New System.Windows.Forms.TextBox()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.txtExp6 = New System.Windows.Forms.TextBox()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.txtExp1 = New System.Windows.Forms.TextBox()
        Me.txtExp5 = New System.Windows.Forms.TextBox()
        Me.txtExp2 = New System.Windows.Forms.TextBox()
        Me.txtExp3 = New System.Windows.Forms.TextBox()
        Me.txtExp4 = New System.Windows.Forms.TextBox()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.pnlUscite = New System.Windows.Forms.Panel()
        Me.rbTamperClose = New System.Windows.Forms.RadioButton()
        Me.rbNoTamper = New System.Windows.Forms.RadioButton()
        Me.rbTamperOpen = New System.Windows.Forms.RadioButton()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.chkTamperSirInt = New System.Windows.Forms.CheckBox()
        Me.chkTxTamperRestore = New System.Windows.Forms.CheckBox()
        Me.chkTxTamperAlarm = New System.Windows.Forms.CheckBox()
        Me.chkTamperSirExt = New System.Windows.Forms.CheckBox()
        Me.chkTamperRelay = New System.Windows.Forms.CheckBox()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.txtNumeroSchede = New System.Windows.Forms.TextBox()
        Me.btnTelecLearn = New System.Windows.Forms.Button()
        Me.pnlLearn = New System.Windows.Forms.Panel()
        Me.btnStopLearnTelec = New System.Windows.Forms.Button()
        Me.lblLearnTelec = New System.Windows.Forms.Label()
        Me.txtUt = New System.Windows.Forms.TextBox()
        Me.pnlWarnLight = New System.Windows.Forms.Panel()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.chkMaskTamper = New System.Windows.Forms.CheckBox()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.btnPause = New System.Windows.Forms.Button()
        Me.btnIconDisplay_2 = New System.Windows.Forms.Button()
        Me.btnClearTelecom = New System.Windows.Forms.Button()
        Me.pnlDB = New System.Windows.Forms.Panel()
        Me.lblArchivio = New System.Windows.Forms.Label()
        Me.btnCloseDB = New System.Windows.Forms.Button()
        Me.chkLife = New System.Windows.Forms.CheckBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.lblDataArchivio = New System.Windows.Forms.Label()
        Me.lblIdentArchivio = New System.Windows.Forms.Label()
        Me.lblCodeDB = New System.Windows.Forms.Label()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.lblDB = New System.Windows.Forms.Label()
        Me.rbCopia = New System.Windows.Forms.CheckBox()
        Me.Label176 = New System.Windows.Forms.Label()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.pnlId3 = New System.Windows.Forms.Panel()
        Me.lblInput8 = New System.Windows.Forms.Label()
        Me.pcbSockOn = New System.Windows.Forms.PictureBox()
        Me.pnlSERVER = New System.Windows.Forms.Panel()
        Me.btnOkView = New System.Windows.Forms.Button()
        Me.Label224 = New System.Windows.Forms.Label()
        Me.btnLogOn = New System.Windows.Forms.Button()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tlstrDefault = New System.Windows.Forms.ToolStripDropDownButton()
        Me.SetDefaultToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnnullaModificheToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlStartx = New System.Windows.Forms.Panel()
        Me.lblSito = New System.Windows.Forms.Label()
        Me.gbServerSettings = New System.Windows.Forms.GroupBox()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.Panel30 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.gbMODEM = New System.Windows.Forms.GroupBox()
        Me.btnCloseCom = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.btnSetTranspGsm = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.btnSetTranspIOT = New System.Windows.Forms.Button()
        Me.txtident = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.gbiOT = New System.Windows.Forms.GroupBox()
        Me.chkIOT = New System.Windows.Forms.CheckBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.txtAccountIOT = New System.Windows.Forms.TextBox()
        Me.Label225 = New System.Windows.Forms.Label()
        Me.txtMaxiOTz = New System.Windows.Forms.TextBox()
        Me.txtFiltroIOT = New System.Windows.Forms.TextBox()
        Me.txtMaxDay = New System.Windows.Forms.TextBox()
        Me.Label227 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label229 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.rbOne = New System.Windows.Forms.RadioButton()
        Me.rbPlatinum = New System.Windows.Forms.RadioButton()
        Me.rbSilver = New System.Windows.Forms.RadioButton()
        Me.rbGold = New System.Windows.Forms.RadioButton()
        Me.chkFwIOT = New System.Windows.Forms.CheckBox()
        Me.chkSelectON = New System.Windows.Forms.CheckBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label204 = New System.Windows.Forms.Label()
        Me.lblTamperAperto = New System.Windows.Forms.Label()
        Me.btnCellScan = New System.Windows.Forms.Button()
        Me.btnWT = New System.Windows.Forms.Button()
        Me.btnNewSCan = New System.Windows.Forms.Button()
        Me.btnCheckIoT = New System.Windows.Forms.Button()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.lblTak5 = New System.Windows.Forms.Label()
        Me.lblTak4 = New System.Windows.Forms.Label()
        Me.lblTak3 = New System.Windows.Forms.Label()
        Me.lblTak2 = New System.Windows.Forms.Label()
        Me.lblTaK1 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label216 = New System.Windows.Forms.Label()
        Me.txtAlGiorno = New System.Windows.Forms.TextBox()
        Me.txtAllarme = New System.Windows.Forms.TextBox()
        Me.Panel47 = New System.Windows.Forms.Panel()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label220 = New System.Windows.Forms.Label()
        Me.Label222 = New System.Windows.Forms.Label()
        Me.Label223 = New System.Windows.Forms.Label()
        Me.Label231 = New System.Windows.Forms.Label()
        Me.Label232 = New System.Windows.Forms.Label()
        Me.Label239 = New System.Windows.Forms.Label()
        Me.Label221 = New System.Windows.Forms.Label()
        Me.Label233 = New System.Windows.Forms.Label()
        Me.Label242 = New System.Windows.Forms.Label()
        Me.Label243 = New System.Windows.Forms.Label()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.rbIP = New System.Windows.Forms.RadioButton()
        Me.rbOPENLTE = New System.Windows.Forms.RadioButton()
        Me.rbBande = New System.Windows.Forms.RadioButton()
        Me.rbCereg = New System.Windows.Forms.RadioButton()
        Me.rbEsci = New System.Windows.Forms.RadioButton()
        Me.rbRESET = New System.Windows.Forms.RadioButton()
        Me.rbPOFF = New System.Windows.Forms.RadioButton()
        Me.rbCloseLte = New System.Windows.Forms.RadioButton()
        Me.rbconn = New System.Windows.Forms.RadioButton()
        Me.rbiliad = New System.Windows.Forms.RadioButton()
        Me.Label4G = New System.Windows.Forms.Label()
        Me.Label245 = New System.Windows.Forms.Label()
        Me.Label244 = New System.Windows.Forms.Label()
        Me.Label246 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewComboBoxColumn2 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DataGridViewComboBoxColumn3 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumLocale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumCentro = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Impiego = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.spontanea = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Tin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Toff = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ritout = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ritardoin = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.relay = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.sirena = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlUpLoad.SuspendLayout()
        Me.gbx1.SuspendLayout()
        Me.gbx3.SuspendLayout()
        Me.gbx2.SuspendLayout()
        Me.gbx4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.pnlDIn.SuspendLayout()
        Me.pnlDOut.SuspendLayout()
        Me.gpbxSpecial.SuspendLayout()
        Me.gpbxDati.SuspendLayout()
        Me.Panel42.SuspendLayout()
        Me.Panel43.SuspendLayout()
        Me.pnlEvent.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TabPageA.SuspendLayout()
        Me.TabPageB.SuspendLayout()
        Me.TabPageC.SuspendLayout()
        Me.pnlTypeDevice.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.pnlApnIp.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlSERVER.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.gbMODEM.SuspendLayout()
        Me.Panel47.SuspendLayout()
        CType(Me.dgrEv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcbSockOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcbSockOn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        InitializeComponentPart1()
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
        InitializeComponentPart10()
        InitializeComponentPart11()
        InitializeComponentPart12()
        InitializeComponentPart13()
        '
        'formBase
        '
        Me.ClientSize = New System.Drawing.Size(1167, 627)
        Me.Controls.Add(Me.pnlSERVER)
        Me.Controls.Add(Me.btnExpand)
        Me.Controls.Add(Me.btnReduce)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel38)
        Me.Controls.Add(Me.Panel30)
        Me.Controls.Add(Me.Panel39)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "formBase"
        Me.Text = "RALRINIA"
        Me.gbxSwitch.ResumeLayout(False)
        Me.gbxSwitch.PerformLayout()
        Me.gbxAcustic.ResumeLayout(False)
        Me.gbxAcustic.PerformLayout()
        Me.gbxLevel.ResumeLayout(False)
        Me.gbxLevel.PerformLayout()
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.gpbxSpecial.ResumeLayout(False)
        Me.gpbxSpecial.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.Panel43.ResumeLayout(False)
        Me.Panel43.PerformLayout()
        Me.gpbxArchivio.ResumeLayout(False)
        Me.gpbxArchivio.PerformLayout()
        Me.Panel28.ResumeLayout(False)
        Me.Panel28.PerformLayout()
        Me.gbxUserOption.ResumeLayout(False)
        Me.gbxUserOption.PerformLayout()
        Me.gbxTimeCycle.ResumeLayout(False)
        Me.gbxTimeCycle.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.pnlStartx.ResumeLayout(False)
        Me.pnlStartx.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        Me.gpbxGprs.ResumeLayout(False)
        Me.gpbxGprs.PerformLayout()
        Me.gpbxLan.ResumeLayout(False)
        Me.gpbxLan.PerformLayout()
        Me.Panel32.ResumeLayout(False)
        Me.Panel32.PerformLayout()
        Me.pnlScan.ResumeLayout(False)
        Me.pnlScan.PerformLayout()
        Me.Panel41.ResumeLayout(False)
        Me.Panel41.PerformLayout()
        Me.gpbxToDunia.ResumeLayout(False)
        Me.gpbxToDunia.PerformLayout()
        Me.gpbxToPerseo.ResumeLayout(False)
        Me.gpbxToPerseo.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel29.ResumeLayout(False)
        Me.Panel29.PerformLayout()
        Me.pnlRelay.ResumeLayout(False)
        Me.pnlRelay.PerformLayout()
        Me.pnlStatusZone.ResumeLayout(False)
        Me.pnlStatusZone.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.pnlAree.ResumeLayout(False)
        Me.pnlAree.PerformLayout()
        Me.pnl32Out.ResumeLayout(False)
        Me.pnl32Out.PerformLayout()
        Me.pnlUser.ResumeLayout(False)
        Me.pnlUser.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.pnlUpLoad.ResumeLayout(False)
        Me.pnlUpLoad.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.pnlComandoAree.ResumeLayout(False)
        Me.pnlComandoAree.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.gbx1.ResumeLayout(False)
        Me.gbx1.PerformLayout()
        Me.gbx3.ResumeLayout(False)
        Me.gbx3.PerformLayout()
        Me.gbx2.ResumeLayout(False)
        Me.gbx2.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.gbx4.ResumeLayout(False)
        Me.gbx4.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.posPnlZone.ResumeLayout(False)
        Me.posPnlZone.PerformLayout()
        Me.posPnlIcon.ResumeLayout(False)
        Me.posPnlIcon.PerformLayout()
        Me.posPnlOutput.ResumeLayout(False)
        Me.posPnlOutput.PerformLayout()
        Me.posPnlAree.ResumeLayout(False)
        Me.posPnlAree.PerformLayout()
        Me.posPnlComAree.ResumeLayout(False)
        Me.posPnlComAree.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.pnlDIn.ResumeLayout(False)
        Me.pnlDIn.PerformLayout()
        Me.pnlDOut.ResumeLayout(False)
        Me.pnlDOut.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.pnlTestIoT.ResumeLayout(False)
        Me.pnlTestIoT.PerformLayout()
        Me.Panel44.ResumeLayout(False)
        Me.Panel44.PerformLayout()
        Me.Panel36.ResumeLayout(False)
        Me.Panel36.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.pnlCell.ResumeLayout(False)
        Me.pnlCell.PerformLayout()
        Me.pnlEvent.ResumeLayout(False)
        Me.pnlEvent.PerformLayout()
        Me.Panel31.ResumeLayout(False)
        Me.Panel31.PerformLayout()
        Me.Panel45.ResumeLayout(False)
        Me.Panel45.PerformLayout()
        Me.Panel46.ResumeLayout(False)
        Me.Panel46.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.pnlSirene.ResumeLayout(False)
        Me.pnlSirene.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.gbxMode.ResumeLayout(False)
        Me.gbxMode.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.pnlOut.ResumeLayout(False)
        Me.pnlOut.PerformLayout()
        Me.pnlWarnLight.ResumeLayout(False)
        Me.pnlWarnLight.PerformLayout()
        Me.gbiOT.ResumeLayout(False)
        Me.gbiOT.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabControl2.PerformLayout()
        Me.pnlSelectService.ResumeLayout(False)
        Me.pnlSelectService.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.pnlInOut.ResumeLayout(False)
        Me.pnlInOut.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.pnlLight.ResumeLayout(False)
        Me.pnlLight.PerformLayout()
        Me.pnlCollaudo.ResumeLayout(False)
        Me.pnlCollaudo.PerformLayout()
        Me.pnlDiag.ResumeLayout(False)
        Me.pnlDiag.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Panel34.ResumeLayout(False)
        Me.Panel34.PerformLayout()
        Me.Panel40.ResumeLayout(False)
        Me.Panel40.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.pnlTest.ResumeLayout(False)
        Me.pnlTest.PerformLayout()
        Me.pnlService.ResumeLayout(False)
        Me.pnlService.PerformLayout()
        Me.pnlApnIp.ResumeLayout(False)
        Me.pnlApnIp.PerformLayout()
        Me.pnlSMS.ResumeLayout(False)
        Me.pnlSMS.PerformLayout()
        Me.pnlUscite.ResumeLayout(False)
        Me.pnlUscite.PerformLayout()
        Me.pnlLearn.ResumeLayout(False)
        Me.pnlLearn.PerformLayout()
        Me.pnlDB.ResumeLayout(False)
        Me.pnlDB.PerformLayout()
        Me.pnlId3.ResumeLayout(False)
        Me.pnlId3.PerformLayout()
        Me.Panel26.ResumeLayout(False)
        Me.Panel26.PerformLayout()
        Me.gbMODEM.ResumeLayout(False)
        Me.gbMODEM.PerformLayout()
        Me.Panel47.ResumeLayout(False)
        Me.Panel47.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.gpbxGsm.ResumeLayout(False)
        Me.gpbxGsm.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        Me.TabPage15.ResumeLayout(False)
        Me.TabPage15.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.gpbxDati.ResumeLayout(False)
        Me.gpbxDati.PerformLayout()
        Me.Panel37.ResumeLayout(False)
        Me.Panel37.PerformLayout()
        Me.Panel42.ResumeLayout(False)
        Me.Panel42.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.gbTastiera.ResumeLayout(False)
        Me.gbTastiera.PerformLayout()
        Me.Panel35.ResumeLayout(False)
        Me.Panel35.PerformLayout()
        Me.TabPageA.ResumeLayout(False)
        Me.TabPageA.PerformLayout()
        Me.TabPageB.ResumeLayout(False)
        Me.TabPageB.PerformLayout()
        Me.TabPageC.ResumeLayout(False)
        Me.TabPageC.PerformLayout()
        Me.pnlTypeDevice.ResumeLayout(False)
        Me.pnlTypeDevice.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.gbServerSettings.ResumeLayout(False)
        Me.gbServerSettings.PerformLayout()
        Me.dg.ResumeLayout(False)
        Me.dg.PerformLayout()
        Me.Panel39.ResumeLayout(False)
        Me.Panel39.PerformLayout()
        Me.Panel38.ResumeLayout(False)
        Me.Panel38.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControl1.PerformLayout()
        Me.pnlSERVER.ResumeLayout(False)
        Me.pnlSERVER.PerformLayout()
        Me.Panel30.ResumeLayout(False)
        Me.Panel30.PerformLayout()
        CType(Me.dgrEv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcbSockOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgw1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InmodBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InmodBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgwOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pict4G, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pct4G, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pct2G, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcbSockOn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart1()
        '
        'Panel30
        '
        Me.Panel30.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.Panel30.Location = New System.Drawing.Point(7, 27)
        Me.Panel30.Size = New System.Drawing.Size(176, 600)
        Me.Panel30.Name = "Panel30"
        '
        'Panel38
        '
        Me.Panel38.BackColor = System.Drawing.Color.White
        Me.Panel38.Location = New System.Drawing.Point(186, 27)
        Me.Panel38.Size = New System.Drawing.Size(981, 128)
        Me.Panel38.Name = "Panel38"
        '
        'Panel39
        '
        Me.Panel39.BackColor = System.Drawing.Color.White
        Me.Panel39.Location = New System.Drawing.Point(186, 159)
        Me.Panel39.Size = New System.Drawing.Size(981, 468)
        Me.Panel39.Name = "Panel39"
        '
        'btnReduce
        '
        Me.btnReduce.Location = New System.Drawing.Point(0, 284)
        Me.btnReduce.Size = New System.Drawing.Size(6, 72)
        Me.btnReduce.Name = "btnReduce"
        '
        'Panel10
        '
        Me.Panel30.Controls.Add(Me.Panel10)
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Size = New System.Drawing.Size(176, 212)
        Me.Panel10.Name = "Panel10"
        '
        'btnUsb_Gray
        '
        Me.Panel10.Controls.Add(Me.btnUsb_Gray)
        '
        'btnUsb_Blue
        '
        Me.Panel10.Controls.Add(Me.btnUsb_Blue)
        '
        'pict4G
        '
        Me.Panel10.Controls.Add(Me.pict4G)
        '
        'Panel26
        '
        Me.Panel10.Controls.Add(Me.Panel26)
        Me.Panel26.Location = New System.Drawing.Point(58, 2)
        Me.Panel26.Size = New System.Drawing.Size(116, 66)
        Me.Panel26.Name = "Panel26"
        '
        'Label9
        '
        Me.Panel26.Controls.Add(Me.Label9)
        Me.Label9.Location = New System.Drawing.Point(2, 2)
        Me.Label9.Size = New System.Drawing.Size(110, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Protocollo"
        Me.Label9.AutoSize = True
        '
        'cmbCentrale
        '
        Me.Panel26.Controls.Add(Me.cmbCentrale)
        Me.cmbCentrale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCentrale.FormattingEnabled = True
        Me.cmbCentrale.Items.AddRange(New Object() {"ID3 - TCP", "PERSEO - UDP", "NESSUNO"})
        Me.cmbCentrale.Location = New System.Drawing.Point(2, 22)
        Me.cmbCentrale.Size = New System.Drawing.Size(110, 24)
        Me.cmbCentrale.Name = "cmbCentrale"
        '
        'Label76
        '
        Me.Panel10.Controls.Add(Me.Label76)
        Me.Label76.Location = New System.Drawing.Point(60, 76)
        Me.Label76.Size = New System.Drawing.Size(110, 16)
        Me.Label76.Name = "Label76"
        Me.Label76.Text = "Password debug"
        Me.Label76.AutoSize = True
        '
        'txtMyPassword
        '
        Me.Panel10.Controls.Add(Me.txtMyPassword)
        '
        'Panel14
        '
        Me.Panel30.Controls.Add(Me.Panel14)
        Me.Panel14.Location = New System.Drawing.Point(0, 214)
        Me.Panel14.Size = New System.Drawing.Size(176, 188)
        Me.Panel14.Name = "Panel14"
        '
        'Label5
        '
        Me.Panel14.Controls.Add(Me.Label5)
        Me.Label5.Location = New System.Drawing.Point(6, 4)
        Me.Label5.Size = New System.Drawing.Size(100, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "IP locale"
        Me.Label5.AutoSize = True
        '
        'lsbIP
        '
        Me.Panel14.Controls.Add(Me.lsbIP)
        Me.lsbIP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lsbIP.FormattingEnabled = True
        Me.lsbIP.Location = New System.Drawing.Point(6, 22)
        Me.lsbIP.Size = New System.Drawing.Size(120, 24)
        Me.lsbIP.Name = "lsbIP"
        '
        'btnListIP
        '
        Me.Panel14.Controls.Add(Me.btnListIP)
        Me.btnListIP.Location = New System.Drawing.Point(130, 21)
        Me.btnListIP.Size = New System.Drawing.Size(40, 26)
        Me.btnListIP.Name = "btnListIP"
        Me.btnListIP.Text = "IP"
        '
        'btnWeb_Gray
        '
        Me.Panel14.Controls.Add(Me.btnWeb_Gray)
        '
        'btnWeb_Color
        '
        Me.Panel14.Controls.Add(Me.btnWeb_Color)
        '
        'btnSocket
        '
        Me.Panel14.Controls.Add(Me.btnSocket)
        '
        'pcbSockOff
        '
        Me.Panel14.Controls.Add(Me.pcbSockOff)
        '
        'pcbSockOn
        '
        Me.Panel14.Controls.Add(Me.pcbSockOn)
        '
        'lblOff
        '
        Me.Panel14.Controls.Add(Me.lblOff)
        Me.lblOff.ForeColor = System.Drawing.Color.Red
        Me.lblOff.Location = New System.Drawing.Point(141, 165)
        Me.lblOff.Size = New System.Drawing.Size(32, 16)
        Me.lblOff.Name = "lblOff"
        Me.lblOff.Text = "OFF"
        Me.lblOff.AutoSize = True
        '
        'lblON
        '
        Me.Panel14.Controls.Add(Me.lblON)
        Me.lblON.ForeColor = System.Drawing.Color.Green
        Me.lblON.Visible = False
        Me.lblON.Location = New System.Drawing.Point(141, 165)
        Me.lblON.Size = New System.Drawing.Size(32, 16)
        Me.lblON.Name = "lblON"
        Me.lblON.Text = "ON"
        Me.lblON.AutoSize = True
        '
        'gbServerSettings
        '
        Me.Panel30.Controls.Add(Me.gbServerSettings)
        Me.gbServerSettings.Enabled = False
        Me.gbServerSettings.Location = New System.Drawing.Point(0, 404)
        Me.gbServerSettings.Size = New System.Drawing.Size(176, 194)
        Me.gbServerSettings.Name = "gbServerSettings"
        Me.gbServerSettings.Text = "Server di service"
        '
        'btnPublicIp
        '
        Me.gbServerSettings.Controls.Add(Me.btnPublicIp)
        '
        'txtPublicIp
        '
        Me.gbServerSettings.Controls.Add(Me.txtPublicIp)
        Me.txtPublicIp.ReadOnly = True
        Me.txtPublicIp.Location = New System.Drawing.Point(8, 54)
        Me.txtPublicIp.Size = New System.Drawing.Size(160, 22)
        Me.txtPublicIp.Name = "txtPublicIp"
        '
        'Label6
        '
        Me.gbServerSettings.Controls.Add(Me.Label6)
        Me.Label6.Location = New System.Drawing.Point(8, 82)
        Me.Label6.Size = New System.Drawing.Size(60, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Porta"
        Me.Label6.AutoSize = True
        '
        'txtPortDevice
        '
        Me.gbServerSettings.Controls.Add(Me.txtPortDevice)
        '
        'Label8
        '
        Me.gbServerSettings.Controls.Add(Me.Label8)
        Me.Label8.Location = New System.Drawing.Point(8, 110)
        Me.Label8.Size = New System.Drawing.Size(150, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "IP del server"
        Me.Label8.AutoSize = True
        '
        'txtIP
        '
        Me.gbServerSettings.Controls.Add(Me.txtIP)
        Me.txtIP.Location = New System.Drawing.Point(8, 128)
        Me.txtIP.Size = New System.Drawing.Size(160, 22)
        Me.txtIP.Name = "txtIP"
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(416, 4)
        Me.GroupBox3.Size = New System.Drawing.Size(160, 40)
        Me.GroupBox3.Name = "GroupBox3"
        '
        'rbT
        '
        Me.rbT.Checked = True
        Me.rbT.Location = New System.Drawing.Point(4, 4)
        Me.rbT.Size = New System.Drawing.Size(70, 20)
        Me.rbT.Name = "rbT"
        Me.rbT.Text = "TCP"
        '
        'rbU
        '
        Me.rbU.Location = New System.Drawing.Point(210, 30)
        Me.rbU.Size = New System.Drawing.Size(70, 20)
        Me.rbU.Name = "rbU"
        Me.rbU.Text = "UDP"
        '
        'Panel42
        '
        Me.Panel38.Controls.Add(Me.Panel42)
        Me.Panel42.Location = New System.Drawing.Point(2, 2)
        Me.Panel42.Size = New System.Drawing.Size(140, 68)
        Me.Panel42.Name = "Panel42"
        '
        'btnSync
        '
        Me.Panel42.Controls.Add(Me.btnSync)
        '
        'btnRead
        '
        Me.Panel42.Controls.Add(Me.btnRead)
        '
        'btnWrite
        '
        Me.Panel42.Controls.Add(Me.btnWrite)
        '
        'Label145
        '
        Me.Panel42.Controls.Add(Me.Label145)
        '
        'Label143
        '
        Me.Panel42.Controls.Add(Me.Label143)
        '
        'Label144
        '
        Me.Panel42.Controls.Add(Me.Label144)
        '
        'Panel37
        '
        Me.Panel38.Controls.Add(Me.Panel37)
        Me.Panel37.Location = New System.Drawing.Point(146, 2)
        Me.Panel37.Size = New System.Drawing.Size(265, 46)
        Me.Panel37.Name = "Panel37"
        '
        'lblCode
        '
        Me.Panel37.Controls.Add(Me.lblCode)
        '
        'txtCodice
        '
        Me.Panel37.Controls.Add(Me.txtCodice)
        '
        'Label3
        '
        Me.Panel37.Controls.Add(Me.Label3)
        '
        'lblIdent
        '
        Me.Panel37.Controls.Add(Me.lblIdent)
        '
        'pnlTypeDevice
        '
        Me.Panel38.Controls.Add(Me.pnlTypeDevice)
        Me.pnlTypeDevice.Location = New System.Drawing.Point(146, 50)
        Me.pnlTypeDevice.Size = New System.Drawing.Size(300, 74)
        Me.pnlTypeDevice.Name = "pnlTypeDevice"
        '
        'chkCentrale
        '
        Me.pnlTypeDevice.Controls.Add(Me.chkCentrale)
        Me.chkCentrale.Location = New System.Drawing.Point(4, 4)
        Me.chkCentrale.Size = New System.Drawing.Size(180, 20)
        Me.chkCentrale.Name = "chkCentrale"
        Me.chkCentrale.Text = "Centrale di allarme"
        '
        'lblVersion
        '
        Me.pnlTypeDevice.Controls.Add(Me.lblVersion)
        Me.lblVersion.Location = New System.Drawing.Point(4, 28)
        Me.lblVersion.Size = New System.Drawing.Size(70, 18)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Text = "Versione:"
        Me.lblVersion.AutoSize = True
        '
        'labelVersion
        '
        Me.pnlTypeDevice.Controls.Add(Me.labelVersion)
        Me.labelVersion.Location = New System.Drawing.Point(78, 28)
        Me.labelVersion.Size = New System.Drawing.Size(215, 18)
        Me.labelVersion.Name = "labelVersion"
        Me.labelVersion.AutoSize = True
        '
        'rbID3
        '
        Me.pnlTypeDevice.Controls.Add(Me.rbID3)
        Me.rbID3.Checked = True
        Me.rbID3.Location = New System.Drawing.Point(4, 50)
        Me.rbID3.Size = New System.Drawing.Size(70, 20)
        Me.rbID3.Name = "rbID3"
        Me.rbID3.Text = "ID3"
        '
        'rbID3X
        '
        Me.pnlTypeDevice.Controls.Add(Me.rbID3X)
        Me.rbID3X.Location = New System.Drawing.Point(80, 50)
        Me.rbID3X.Size = New System.Drawing.Size(70, 20)
        Me.rbID3X.Name = "rbID3X"
        Me.rbID3X.Text = "ID3X"
        '
        'Panel1
        '
        Me.Panel38.Controls.Add(Me.Panel1)
        '
        'Panel35
        '
        Me.pnlSERVER.Controls.Add(Me.Panel35)
        Me.Panel35.Location = New System.Drawing.Point(12, 226)
        Me.Panel35.Size = New System.Drawing.Size(196, 52)
        Me.Panel35.Name = "Panel35"
        '
        'Label213
        '
        Me.Panel35.Controls.Add(Me.Label213)
        Me.Label213.Location = New System.Drawing.Point(2, 2)
        Me.Label213.Size = New System.Drawing.Size(190, 16)
        Me.Label213.Name = "Label213"
        Me.Label213.Text = "Tipo periferica"
        Me.Label213.AutoSize = True
        '
        'lbl2G
        '
        Me.Panel35.Controls.Add(Me.lbl2G)
        Me.lbl2G.AutoSize = False
        Me.lbl2G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl2G.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl2G.Location = New System.Drawing.Point(2, 22)
        Me.lbl2G.Size = New System.Drawing.Size(90, 24)
        Me.lbl2G.Name = "lbl2G"
        Me.lbl2G.Text = "2G-GPRS"
        '
        'lbl4G
        '
        Me.Panel35.Controls.Add(Me.lbl4G)
        Me.lbl4G.AutoSize = False
        Me.lbl4G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl4G.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl4G.Location = New System.Drawing.Point(100, 22)
        Me.lbl4G.Size = New System.Drawing.Size(90, 24)
        Me.lbl4G.Name = "lbl4G"
        Me.lbl4G.Text = "4G/LTE"
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        '
        'TabPage5
        '
        Me.TabPage5.Tag = "6"
        Me.TabPage5.UseVisualStyleBackColor = True
        Me.TabPage5.Location = New System.Drawing.Point(4, 34)
        Me.TabPage5.Size = New System.Drawing.Size(970, 425)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Text = " LIGHT "
        '
        'TabPage8
        '
        Me.TabPage8.Tag = "7"
        Me.TabPage8.UseVisualStyleBackColor = True
        Me.TabPage8.Location = New System.Drawing.Point(4, 34)
        Me.TabPage8.Size = New System.Drawing.Size(970, 425)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Text = " SMS UTENTE "
        '
        'TabPage9
        '
        Me.TabPage9.Tag = "8"
        Me.TabPage9.UseVisualStyleBackColor = True
        Me.TabPage9.Location = New System.Drawing.Point(4, 34)
        Me.TabPage9.Size = New System.Drawing.Size(970, 425)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Text = " TEST "
        '
        'TabPage10
        '
        Me.TabPage10.Tag = "9"
        Me.TabPage10.UseVisualStyleBackColor = True
        Me.TabPage10.AutoScroll = True
        Me.TabPage10.Location = New System.Drawing.Point(4, 34)
        Me.TabPage10.Size = New System.Drawing.Size(970, 425)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Text = " SERVICE "
        '
        'TabPage4
        '
        Me.TabPage4.Tag = "10"
        Me.TabPage4.UseVisualStyleBackColor = True
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.Location = New System.Drawing.Point(4, 34)
        Me.TabPage4.Size = New System.Drawing.Size(970, 425)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = " DEBUG "
        '
        'TabPageA
        '
        Me.TabControl1.Controls.Add(Me.TabPageA)
        Me.TabPageA.UseVisualStyleBackColor = True
        Me.TabPageA.Location = New System.Drawing.Point(4, 34)
        Me.TabPageA.Size = New System.Drawing.Size(970, 425)
        Me.TabPageA.Name = "TabPageA"
        Me.TabPageA.Text = "A"
        '
        'TabPageB
        '
        Me.TabControl1.Controls.Add(Me.TabPageB)
        Me.TabPageB.UseVisualStyleBackColor = True
        Me.TabPageB.Location = New System.Drawing.Point(4, 34)
        Me.TabPageB.Size = New System.Drawing.Size(970, 425)
        Me.TabPageB.Name = "TabPageB"
        Me.TabPageB.Text = "B"
        '
        'TabPageC
        '
        Me.TabControl1.Controls.Add(Me.TabPageC)
        Me.TabPageC.UseVisualStyleBackColor = True
        Me.TabPageC.Location = New System.Drawing.Point(4, 34)
        Me.TabPageC.Size = New System.Drawing.Size(970, 425)
        Me.TabPageC.Name = "TabPageC"
        Me.TabPageC.Text = "C"
        '
        'pnlLight
        '
        Me.TabPage5.Controls.Add(Me.pnlLight)
        Me.pnlLight.Location = New System.Drawing.Point(0, 0)
        Me.pnlLight.Size = New System.Drawing.Size(966, 421)
        Me.pnlLight.Name = "pnlLight"
        '
        'gbx3
        '
        Me.pnlLight.Controls.Add(Me.gbx3)
        Me.gbx3.Visible = False
        Me.gbx3.Location = New System.Drawing.Point(7, 4)
        Me.gbx3.Size = New System.Drawing.Size(232, 79)
        Me.gbx3.Name = "gbx3"
        '
        'gbx4
        '
        Me.pnlLight.Controls.Add(Me.gbx4)
        Me.gbx4.Visible = False
        Me.gbx4.Location = New System.Drawing.Point(245, 4)
        Me.gbx4.Size = New System.Drawing.Size(285, 49)
        Me.gbx4.Name = "gbx4"
        '
        'gbx2
        '
        Me.pnlLight.Controls.Add(Me.gbx2)
        Me.gbx2.Visible = False
        Me.gbx2.Location = New System.Drawing.Point(536, 4)
        Me.gbx2.Size = New System.Drawing.Size(236, 49)
        Me.gbx2.Name = "gbx2"
        '
        'gbx1
        '
        Me.pnlLight.Controls.Add(Me.gbx1)
        Me.gbx1.Visible = False
        Me.gbx1.Location = New System.Drawing.Point(7, 90)
        Me.gbx1.Size = New System.Drawing.Size(791, 124)
        Me.gbx1.Name = "gbx1"
        '
        'Panel8
        '
        Me.pnlLight.Controls.Add(Me.Panel8)
        Me.Panel8.Location = New System.Drawing.Point(7, 222)
        Me.Panel8.Size = New System.Drawing.Size(300, 110)
        Me.Panel8.Name = "Panel8"
        '
        'Label168
        '
        Me.Panel8.Controls.Add(Me.Label168)
        Me.Label168.AutoSize = False
        Me.Label168.Location = New System.Drawing.Point(6, 8)
        Me.Label168.Size = New System.Drawing.Size(290, 32)
        Me.Label168.Name = "Label168"
        Me.Label168.Text = "Utente LIGHT: tutte le aree"
        '
        'Label153
        '
        Me.Panel8.Controls.Add(Me.Label153)
        Me.Label153.Location = New System.Drawing.Point(6, 50)
        Me.Label153.Size = New System.Drawing.Size(200, 16)
        Me.Label153.Name = "Label153"
        Me.Label153.Text = "PIN utente LIGHT"
        Me.Label153.AutoSize = True
        '
        'txtPwdUserLight
        '
        Me.Panel8.Controls.Add(Me.txtPwdUserLight)
        '
        'btnClearLight
        '
        Me.Panel8.Controls.Add(Me.btnClearLight)
        Me.btnClearLight.Location = New System.Drawing.Point(120, 73)
        Me.btnClearLight.Size = New System.Drawing.Size(120, 26)
        Me.btnClearLight.Name = "btnClearLight"
        Me.btnClearLight.Text = "Azzera LIGHT"
        '
        'pnlWarnLight
        '
        Me.pnlLight.Controls.Add(Me.pnlWarnLight)
        Me.pnlWarnLight.Location = New System.Drawing.Point(320, 222)
        Me.pnlWarnLight.Size = New System.Drawing.Size(460, 60)
        Me.pnlWarnLight.Name = "pnlWarnLight"
        '
        'Label170
        '
        Me.pnlWarnLight.Controls.Add(Me.Label170)
        Me.Label170.AutoSize = False
        Me.Label170.Location = New System.Drawing.Point(4, 4)
        Me.Label170.Size = New System.Drawing.Size(450, 50)
        Me.Label170.Name = "Label170"
        Me.Label170.Text = "Le modifiche vengono trasmesse con <Scrivi>"
        '
        'pnlSMS
        '
        Me.TabPage8.Controls.Add(Me.pnlSMS)
        Me.pnlSMS.Location = New System.Drawing.Point(0, 0)
        Me.pnlSMS.Size = New System.Drawing.Size(966, 421)
        Me.pnlSMS.Name = "pnlSMS"
        '
        'Label127
        '
        Me.pnlSMS.Controls.Add(Me.Label127)
        Me.Label127.Location = New System.Drawing.Point(13, 8)
        Me.Label127.Size = New System.Drawing.Size(400, 20)
        Me.Label127.Name = "Label127"
        Me.Label127.Text = "SMS UTENTE"
        Me.Label127.AutoSize = True
        '
        'Label128
        '
        Me.pnlSMS.Controls.Add(Me.Label128)
        '
        'cbUser
        '
        Me.pnlSMS.Controls.Add(Me.cbUser)
        Me.cbUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbUser.FormattingEnabled = True
        Me.cbUser.Items.AddRange(New Object() {"Utente 1", "Utente 2", "Utente 3", "Utente 4", "Utente 5", "Utente 6", "Utente 7", "Utente 8"})
        Me.cbUser.Location = New System.Drawing.Point(64, 52)
        Me.cbUser.Size = New System.Drawing.Size(150, 24)
        Me.cbUser.Name = "cbUser"
        '
        'Label110
        '
        Me.pnlSMS.Controls.Add(Me.Label110)
        Me.Label110.Location = New System.Drawing.Point(9, 84)
        Me.Label110.Size = New System.Drawing.Size(80, 16)
        Me.Label110.Name = "Label110"
        Me.Label110.Text = "Telefono"
        Me.Label110.AutoSize = True
        '
        'txtPhoneUser
        '
        Me.pnlSMS.Controls.Add(Me.txtPhoneUser)
        '
        'Panel9
        '
        Me.pnlSMS.Controls.Add(Me.Panel9)
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Location = New System.Drawing.Point(13, 112)
        Me.Panel9.Size = New System.Drawing.Size(928, 104)
        Me.Panel9.Name = "Panel9"
        '
        'chkAlarmOn
        '
        Me.Panel9.Controls.Add(Me.chkAlarmOn)
        Me.chkAlarmOn.Location = New System.Drawing.Point(8, 8)
        Me.chkAlarmOn.Size = New System.Drawing.Size(170, 20)
        Me.chkAlarmOn.Name = "chkAlarmOn"
        Me.chkAlarmOn.Text = "Allarme"
        '
        'chkAlarmOff
        '
        Me.Panel9.Controls.Add(Me.chkAlarmOff)
        Me.chkAlarmOff.Location = New System.Drawing.Point(186, 8)
        Me.chkAlarmOff.Size = New System.Drawing.Size(170, 20)
        Me.chkAlarmOff.Name = "chkAlarmOff"
        Me.chkAlarmOff.Text = "Fine allarme"
        '
        'chkSosOn
        '
        Me.Panel9.Controls.Add(Me.chkSosOn)
        Me.chkSosOn.Location = New System.Drawing.Point(364, 8)
        Me.chkSosOn.Size = New System.Drawing.Size(170, 20)
        Me.chkSosOn.Name = "chkSosOn"
        Me.chkSosOn.Text = "SOS"
        '
        'chkSosOff
        '
        Me.Panel9.Controls.Add(Me.chkSosOff)
        Me.chkSosOff.Location = New System.Drawing.Point(542, 8)
        Me.chkSosOff.Size = New System.Drawing.Size(170, 20)
        Me.chkSosOff.Name = "chkSosOff"
        Me.chkSosOff.Text = "Fine SOS"
        '
        'chkTxCredit
        '
        Me.Panel9.Controls.Add(Me.chkTxCredit)
        Me.chkTxCredit.Location = New System.Drawing.Point(720, 8)
        Me.chkTxCredit.Size = New System.Drawing.Size(170, 20)
        Me.chkTxCredit.Name = "chkTxCredit"
        Me.chkTxCredit.Text = "Credito residuo"
        '
        'chkImpOn
        '
        Me.Panel9.Controls.Add(Me.chkImpOn)
        Me.chkImpOn.Location = New System.Drawing.Point(8, 40)
        Me.chkImpOn.Size = New System.Drawing.Size(170, 20)
        Me.chkImpOn.Name = "chkImpOn"
        Me.chkImpOn.Text = "Inserimento"
        '
        'chkImpOff
        '
        Me.Panel9.Controls.Add(Me.chkImpOff)
        Me.chkImpOff.Location = New System.Drawing.Point(186, 40)
        Me.chkImpOff.Size = New System.Drawing.Size(170, 20)
        Me.chkImpOff.Name = "chkImpOff"
        Me.chkImpOff.Text = "Disinserimento"
        '
        'chkDiagOn
        '
        Me.Panel9.Controls.Add(Me.chkDiagOn)
        Me.chkDiagOn.Location = New System.Drawing.Point(364, 40)
        Me.chkDiagOn.Size = New System.Drawing.Size(170, 20)
        Me.chkDiagOn.Name = "chkDiagOn"
        Me.chkDiagOn.Text = "Diagnostica"
        '
        'chkDiagOff
        '
        Me.Panel9.Controls.Add(Me.chkDiagOff)
        Me.chkDiagOff.Location = New System.Drawing.Point(542, 40)
        Me.chkDiagOff.Size = New System.Drawing.Size(170, 20)
        Me.chkDiagOff.Name = "chkDiagOff"
        Me.chkDiagOff.Text = "Fine diagnostica"
        '
        'chkDiagLineOn
        '
        Me.Panel9.Controls.Add(Me.chkDiagLineOn)
        Me.chkDiagLineOn.Location = New System.Drawing.Point(720, 40)
        Me.chkDiagLineOn.Size = New System.Drawing.Size(170, 20)
        Me.chkDiagLineOn.Name = "chkDiagLineOn"
        Me.chkDiagLineOn.Text = "Linea"
        '
        'Panel12
        '
        Me.pnlSMS.Controls.Add(Me.Panel12)
        '
        'Panel13
        '
        Me.pnlSMS.Controls.Add(Me.Panel13)
        '
        'pnlTest
        '
        Me.TabPage9.Controls.Add(Me.pnlTest)
        '
        'Panel40
        '
        Me.TabPage10.Controls.Add(Me.Panel40)
        Me.Panel40.Location = New System.Drawing.Point(0, 0)
        Me.Panel40.Size = New System.Drawing.Size(966, 50)
        Me.Panel40.Name = "Panel40"
        '
        'btnCloseCom
        '
        Me.Panel40.Controls.Add(Me.btnCloseCom)
        Me.btnCloseCom.Location = New System.Drawing.Point(2, 5)
        '
        'btnReset
        '
        Me.Panel40.Controls.Add(Me.btnReset)
        Me.btnReset.Location = New System.Drawing.Point(318, 5)
        '
        'chkLife
        '
        Me.Panel40.Controls.Add(Me.chkLife)
        '
        'Label11
        '
        Me.Panel40.Controls.Add(Me.Label11)
        Me.Label11.Location = New System.Drawing.Point(442, 6)
        Me.Label11.Size = New System.Drawing.Size(250, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.AutoSize = True
        '
        'ProgressBar2
        '
        Me.Panel40.Controls.Add(Me.ProgressBar2)
        Me.ProgressBar2.Visible = False
        Me.ProgressBar2.Location = New System.Drawing.Point(442, 28)
        Me.ProgressBar2.Size = New System.Drawing.Size(284, 14)
        Me.ProgressBar2.Name = "ProgressBar2"
        '
        'btnSendTime
        '
        Me.Panel40.Controls.Add(Me.btnSendTime)
        '
        'lblDataTime
        '
        Me.Panel40.Controls.Add(Me.lblDataTime)
        '
        'pnlSelectService
        '
        Me.TabPage10.Controls.Add(Me.pnlSelectService)
        Me.pnlSelectService.Location = New System.Drawing.Point(0, 52)
        Me.pnlSelectService.Size = New System.Drawing.Size(188, 405)
        Me.pnlSelectService.Name = "pnlSelectService"
        '
        'btnReadEvents
        '
        Me.pnlSelectService.Controls.Add(Me.btnReadEvents)
        '
        'GroupBox25
        '
        Me.pnlSelectService.Controls.Add(Me.GroupBox25)
        Me.GroupBox25.Location = New System.Drawing.Point(7, 62)
        Me.GroupBox25.Size = New System.Drawing.Size(165, 66)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Text = "Eventi da leggere"
        '
        'rb240
        '
        Me.GroupBox25.Controls.Add(Me.rb240)
        Me.rb240.Checked = True
        Me.rb240.Location = New System.Drawing.Point(6, 20)
        Me.rb240.Size = New System.Drawing.Size(50, 20)
        Me.rb240.Name = "rb240"
        Me.rb240.Text = "240"
        '
        'rb600
        '
        Me.GroupBox25.Controls.Add(Me.rb600)
        Me.rb600.Location = New System.Drawing.Point(58, 20)
        Me.rb600.Size = New System.Drawing.Size(50, 20)
        Me.rb600.Name = "rb600"
        Me.rb600.Text = "600"
        '
        'rb1000
        '
        Me.GroupBox25.Controls.Add(Me.rb1000)
        Me.rb1000.Location = New System.Drawing.Point(110, 20)
        Me.rb1000.Size = New System.Drawing.Size(54, 20)
        Me.rb1000.Name = "rb1000"
        Me.rb1000.Text = "1000"
        '
        'btnUpLoadFw
        '
        Me.pnlSelectService.Controls.Add(Me.btnUpLoadFw)
        '
        'chkUpLoadForzato
        '
        Me.pnlSelectService.Controls.Add(Me.chkUpLoadForzato)
        '
        'btnSollecito
        '
        Me.pnlSelectService.Controls.Add(Me.btnSollecito)
        '
        'Button3
        '
        Me.pnlSelectService.Controls.Add(Me.Button3)
        Me.Button3.Location = New System.Drawing.Point(148, 242)
        Me.Button3.Size = New System.Drawing.Size(26, 26)
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "?"
        '
        'btnCheckIoT
        '
        Me.pnlSelectService.Controls.Add(Me.btnCheckIoT)
        '
        'Button5
        '
        Me.pnlSelectService.Controls.Add(Me.Button5)
        '
        'btnCellScan
        '
        Me.pnlSelectService.Controls.Add(Me.btnCellScan)
        '
        'Button2
        '
        Me.pnlSelectService.Controls.Add(Me.Button2)
        '
        'pnlService
        '
        Me.TabPage10.Controls.Add(Me.pnlService)
        '
        'TextBox1
        '
        Me.pnlCell.Controls.Add(Me.TextBox1)
        '
        'pnlEvent
        '
        Me.pnlEvent.Location = New System.Drawing.Point(0, 0)
        Me.pnlEvent.Size = New System.Drawing.Size(766, 361)
        Me.pnlEvent.Name = "pnlEvent"
        '
        'dgrEv
        '
        Me.pnlEvent.Controls.Add(Me.dgrEv)
        Me.dgrEv.Location = New System.Drawing.Point(0, 0)
        Me.dgrEv.Size = New System.Drawing.Size(766, 361)
        Me.dgrEv.Name = "dgrEv"
        '
        'pnlUpLoad
        '
        Me.pnlUpLoad.Visible = False
        Me.pnlUpLoad.Location = New System.Drawing.Point(0, 0)
        Me.pnlUpLoad.Size = New System.Drawing.Size(766, 361)
        Me.pnlUpLoad.Name = "pnlUpLoad"
        '
        'Label134
        '
        Me.pnlUpLoad.Controls.Add(Me.Label134)
        Me.Label134.Location = New System.Drawing.Point(10, 12)
        Me.Label134.Size = New System.Drawing.Size(100, 16)
        Me.Label134.Name = "Label134"
        Me.Label134.Text = "File"
        Me.Label134.AutoSize = True
        '
        'txtFileName
        '
        Me.pnlUpLoad.Controls.Add(Me.txtFileName)
        Me.txtFileName.ReadOnly = True
        Me.txtFileName.Location = New System.Drawing.Point(120, 8)
        Me.txtFileName.Size = New System.Drawing.Size(520, 22)
        Me.txtFileName.Name = "txtFileName"
        '
        'lblSito
        '
        Me.pnlUpLoad.Controls.Add(Me.lblSito)
        Me.lblSito.Visible = False
        Me.lblSito.Location = New System.Drawing.Point(120, 32)
        Me.lblSito.Size = New System.Drawing.Size(520, 16)
        Me.lblSito.Name = "lblSito"
        Me.lblSito.Text = "Documenti\TorvaDor\RALRINIA-4G\Firmware"
        Me.lblSito.AutoSize = True
        '
        'Label124
        '
        Me.pnlUpLoad.Controls.Add(Me.Label124)
        Me.Label124.Location = New System.Drawing.Point(10, 56)
        Me.Label124.Size = New System.Drawing.Size(100, 16)
        Me.Label124.Name = "Label124"
        Me.Label124.Text = "Lunghezza"
        Me.Label124.AutoSize = True
        '
        'txtFileLength
        '
        Me.pnlUpLoad.Controls.Add(Me.txtFileLength)
        Me.txtFileLength.ReadOnly = True
        Me.txtFileLength.Location = New System.Drawing.Point(120, 52)
        Me.txtFileLength.Size = New System.Drawing.Size(100, 22)
        Me.txtFileLength.Name = "txtFileLength"
        '
        'Label133
        '
        Me.pnlUpLoad.Controls.Add(Me.Label133)
        Me.Label133.Location = New System.Drawing.Point(10, 84)
        Me.Label133.Size = New System.Drawing.Size(100, 16)
        Me.Label133.Name = "Label133"
        Me.Label133.Text = "Offset"
        Me.Label133.AutoSize = True
        '
        'txtOffsetUpLoad
        '
        Me.pnlUpLoad.Controls.Add(Me.txtOffsetUpLoad)
        Me.txtOffsetUpLoad.ReadOnly = True
        Me.txtOffsetUpLoad.Location = New System.Drawing.Point(120, 80)
        Me.txtOffsetUpLoad.Size = New System.Drawing.Size(100, 22)
        Me.txtOffsetUpLoad.Name = "txtOffsetUpLoad"
        '
        'Label162
        '
        Me.pnlUpLoad.Controls.Add(Me.Label162)
        Me.Label162.Location = New System.Drawing.Point(10, 112)
        Me.Label162.Size = New System.Drawing.Size(100, 16)
        Me.Label162.Name = "Label162"
        Me.Label162.Text = "Blocco N."
        Me.Label162.AutoSize = True
        '
        'txtNumBlocco
        '
        Me.pnlUpLoad.Controls.Add(Me.txtNumBlocco)
        Me.txtNumBlocco.ReadOnly = True
        Me.txtNumBlocco.Location = New System.Drawing.Point(120, 108)
        Me.txtNumBlocco.Size = New System.Drawing.Size(100, 22)
        Me.txtNumBlocco.Name = "txtNumBlocco"
        '
        'lblWarnUpLoad
        '
        Me.pnlUpLoad.Controls.Add(Me.lblWarnUpLoad)
        Me.lblWarnUpLoad.AutoSize = False
        Me.lblWarnUpLoad.Location = New System.Drawing.Point(250, 56)
        Me.lblWarnUpLoad.Size = New System.Drawing.Size(500, 90)
        Me.lblWarnUpLoad.Name = "lblWarnUpLoad"
        '
        'btnSelectFIle
        '
        Me.pnlUpLoad.Controls.Add(Me.btnSelectFIle)
        Me.btnSelectFIle.Location = New System.Drawing.Point(10, 140)
        Me.btnSelectFIle.Size = New System.Drawing.Size(150, 40)
        Me.btnSelectFIle.Name = "btnSelectFIle"
        Me.btnSelectFIle.Text = "Seleziona File"
        '
        'btnSendU
        '
        Me.pnlUpLoad.Controls.Add(Me.btnSendU)
        Me.btnSendU.Location = New System.Drawing.Point(10, 185)
        Me.btnSendU.Size = New System.Drawing.Size(150, 40)
        Me.btnSendU.Name = "btnSendU"
        Me.btnSendU.Text = "Predisponi Periferica"
        '
        'btnStartUpLoad
        '
        Me.pnlUpLoad.Controls.Add(Me.btnStartUpLoad)
        Me.btnStartUpLoad.Location = New System.Drawing.Point(10, 230)
        Me.btnStartUpLoad.Size = New System.Drawing.Size(150, 40)
        Me.btnStartUpLoad.Name = "btnStartUpLoad"
        Me.btnStartUpLoad.Text = "Avvia Upload"
        '
        'btnCloseUpLoad
        '
        Me.pnlUpLoad.Controls.Add(Me.btnCloseUpLoad)
        Me.btnCloseUpLoad.Location = New System.Drawing.Point(10, 275)
        Me.btnCloseUpLoad.Size = New System.Drawing.Size(150, 40)
        Me.btnCloseUpLoad.Name = "btnCloseUpLoad"
        Me.btnCloseUpLoad.Text = "Chiudi"
        '
        'GroupBox4
        '
        Me.pnlUpLoad.Controls.Add(Me.GroupBox4)
        Me.GroupBox4.Enabled = False
        Me.GroupBox4.Location = New System.Drawing.Point(250, 150)
        Me.GroupBox4.Size = New System.Drawing.Size(290, 100)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Text = "Upload HW locale"
        '
        'chkSelectON
        '
        Me.GroupBox4.Controls.Add(Me.chkSelectON)
        Me.chkSelectON.Location = New System.Drawing.Point(8, 22)
        Me.chkSelectON.Size = New System.Drawing.Size(220, 20)
        Me.chkSelectON.Name = "chkSelectON"
        Me.chkSelectON.Text = "Seleziona HW"
        '
        'chkFwIOT
        '
        Me.GroupBox4.Controls.Add(Me.chkFwIOT)
        Me.chkFwIOT.Location = New System.Drawing.Point(8, 48)
        Me.chkFwIOT.Size = New System.Drawing.Size(220, 20)
        Me.chkFwIOT.Name = "chkFwIOT"
        Me.chkFwIOT.Text = "Firmware IoT"
        '
        'Button10
        '
        Me.GroupBox4.Controls.Add(Me.Button10)
        Me.Button10.Location = New System.Drawing.Point(250, 20)
        Me.Button10.Size = New System.Drawing.Size(26, 26)
        Me.Button10.Name = "Button10"
        Me.Button10.Text = "?"
        '
        'Button13
        '
        Me.GroupBox4.Controls.Add(Me.Button13)
        Me.Button13.Location = New System.Drawing.Point(250, 52)
        Me.Button13.Size = New System.Drawing.Size(26, 26)
        Me.Button13.Name = "Button13"
        Me.Button13.Text = "?"
        '
        'Label125
        '
        Me.pnlUpLoad.Controls.Add(Me.Label125)
        Me.Label125.Location = New System.Drawing.Point(560, 214)
        Me.Label125.Size = New System.Drawing.Size(90, 16)
        Me.Label125.Name = "Label125"
        Me.Label125.Text = "Blocco [byte]"
        Me.Label125.AutoSize = True
        '
        'txtBlockFileUp
        '
        Me.pnlUpLoad.Controls.Add(Me.txtBlockFileUp)
        '
        'Label126
        '
        Me.pnlUpLoad.Controls.Add(Me.Label126)
        Me.Label126.Location = New System.Drawing.Point(250, 270)
        Me.Label126.Size = New System.Drawing.Size(95, 16)
        Me.Label126.Name = "Label126"
        Me.Label126.Text = "Timeout [ms]"
        Me.Label126.AutoSize = True
        '
        'txtTOUpLoad
        '
        Me.pnlUpLoad.Controls.Add(Me.txtTOUpLoad)
        '
        'lblDebug
        '
        Me.pnlUpLoad.Controls.Add(Me.lblDebug)
        Me.lblDebug.Location = New System.Drawing.Point(450, 270)
        Me.lblDebug.Size = New System.Drawing.Size(100, 16)
        Me.lblDebug.Name = "lblDebug"
        Me.lblDebug.AutoSize = True
        '
        'ProgressBar1
        '
        Me.pnlUpLoad.Controls.Add(Me.ProgressBar1)
        Me.ProgressBar1.Location = New System.Drawing.Point(10, 325)
        Me.ProgressBar1.Size = New System.Drawing.Size(740, 20)
        Me.ProgressBar1.Name = "ProgressBar1"
        '
        'GroupBox6
        '
        Me.TabPage4.Controls.Add(Me.GroupBox6)
        '
        'gbMODEM
        '
        Me.TabPage4.Controls.Add(Me.gbMODEM)
        Me.gbMODEM.Visible = False
        Me.gbMODEM.Location = New System.Drawing.Point(480, 48)
        Me.gbMODEM.Size = New System.Drawing.Size(215, 120)
        Me.gbMODEM.Name = "gbMODEM"
        Me.gbMODEM.Text = "MODEM"
        '
        'Label20
        '
        Me.gbMODEM.Controls.Add(Me.Label20)
        Me.Label20.Location = New System.Drawing.Point(6, 20)
        Me.Label20.Size = New System.Drawing.Size(200, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "Riga di testo verso la COM"
        Me.Label20.AutoSize = True
        '
        'TextBox3
        '
        Me.gbMODEM.Controls.Add(Me.TextBox3)
        Me.TextBox3.Location = New System.Drawing.Point(6, 40)
        Me.TextBox3.Size = New System.Drawing.Size(200, 22)
        Me.TextBox3.Name = "TextBox3"
        '
        'Button4
        '
        Me.gbMODEM.Controls.Add(Me.Button4)
        Me.Button4.Location = New System.Drawing.Point(6, 70)
        Me.Button4.Size = New System.Drawing.Size(100, 28)
        Me.Button4.Name = "Button4"
        Me.Button4.Text = "Invia"
        '
        'PictureBox4
        '
        Me.gbMODEM.Controls.Add(Me.PictureBox4)
        Me.PictureBox4.Location = New System.Drawing.Point(170, 70)
        Me.PictureBox4.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox4.Name = "PictureBox4"
        '
        'GroupBox7
        '
        Me.TabPage4.Controls.Add(Me.GroupBox7)
        Me.GroupBox7.Location = New System.Drawing.Point(480, 172)
        Me.GroupBox7.Size = New System.Drawing.Size(215, 112)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Text = "Server TCP"
        '
        'Label135
        '
        Me.GroupBox7.Controls.Add(Me.Label135)
        Me.Label135.Location = New System.Drawing.Point(6, 22)
        Me.Label135.Size = New System.Drawing.Size(110, 16)
        Me.Label135.Name = "Label135"
        Me.Label135.Text = "Cicli"
        Me.Label135.AutoSize = True
        '
        'txtCountLoop
        '
        Me.GroupBox7.Controls.Add(Me.txtCountLoop)
        Me.txtCountLoop.Location = New System.Drawing.Point(120, 20)
        Me.txtCountLoop.Size = New System.Drawing.Size(80, 22)
        Me.txtCountLoop.Name = "txtCountLoop"
        Me.txtCountLoop.Text = "10"
        '
        'Label136
        '
        Me.GroupBox7.Controls.Add(Me.Label136)
        Me.Label136.Location = New System.Drawing.Point(6, 50)
        Me.Label136.Size = New System.Drawing.Size(110, 16)
        Me.Label136.Name = "Label136"
        Me.Label136.Text = "Durata max [ms]"
        Me.Label136.AutoSize = True
        '
        'txtMaxTime
        '
        Me.GroupBox7.Controls.Add(Me.txtMaxTime)
        Me.txtMaxTime.Location = New System.Drawing.Point(120, 48)
        Me.txtMaxTime.Size = New System.Drawing.Size(80, 22)
        Me.txtMaxTime.Name = "txtMaxTime"
        Me.txtMaxTime.Text = "60000"
        '
        'Label137
        '
        Me.GroupBox7.Controls.Add(Me.Label137)
        Me.Label137.Location = New System.Drawing.Point(6, 78)
        Me.Label137.Size = New System.Drawing.Size(110, 16)
        Me.Label137.Name = "Label137"
        Me.Label137.Text = "Coda [ms]"
        Me.Label137.AutoSize = True
        '
        'txtTImeQueue
        '
        Me.GroupBox7.Controls.Add(Me.txtTImeQueue)
        Me.txtTImeQueue.Location = New System.Drawing.Point(120, 76)
        Me.txtTImeQueue.Size = New System.Drawing.Size(80, 22)
        Me.txtTImeQueue.Name = "txtTImeQueue"
        Me.txtTImeQueue.Text = "1000"
        '
        'GroupBox2
        '
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        Me.GroupBox2.Location = New System.Drawing.Point(765, 48)
        Me.GroupBox2.Size = New System.Drawing.Size(200, 196)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Text = "Lunghezza blocchi"
        '
        'Label210
        '
        Me.GroupBox2.Controls.Add(Me.Label210)
        Me.Label210.Location = New System.Drawing.Point(20, 19)
        Me.Label210.Size = New System.Drawing.Size(60, 13)
        Me.Label210.Name = "Label210"
        Me.Label210.Text = "Blocco 0:"
        Me.Label210.AutoSize = True
        '
        'txtblk0
        '
        Me.GroupBox2.Controls.Add(Me.txtblk0)
        Me.txtblk0.Location = New System.Drawing.Point(117, 15)
        Me.txtblk0.Size = New System.Drawing.Size(78, 19)
        Me.txtblk0.Name = "txtblk0"
        '
        'Label66
        '
        Me.GroupBox2.Controls.Add(Me.Label66)
        '
        'txtlbk1
        '
        Me.GroupBox2.Controls.Add(Me.txtlbk1)
        Me.txtlbk1.Location = New System.Drawing.Point(117, 37)
        Me.txtlbk1.Size = New System.Drawing.Size(78, 19)
        Me.txtlbk1.Name = "txtlbk1"
        '
        'Label68
        '
        Me.GroupBox2.Controls.Add(Me.Label68)
        '
        'txtlbk2
        '
        Me.GroupBox2.Controls.Add(Me.txtlbk2)
        Me.txtlbk2.Location = New System.Drawing.Point(117, 60)
        Me.txtlbk2.Size = New System.Drawing.Size(78, 19)
        Me.txtlbk2.Name = "txtlbk2"
        '
        'Label73
        '
        Me.GroupBox2.Controls.Add(Me.Label73)
        '
        'txtlbk3
        '
        Me.GroupBox2.Controls.Add(Me.txtlbk3)
        '
        'Label74
        '
        Me.GroupBox2.Controls.Add(Me.Label74)
        '
        'txtlbk4
        '
        Me.GroupBox2.Controls.Add(Me.txtlbk4)
        '
        'Label77
        '
        Me.GroupBox2.Controls.Add(Me.Label77)
        Me.Label77.Location = New System.Drawing.Point(20, 130)
        Me.Label77.Size = New System.Drawing.Size(60, 13)
        Me.Label77.Name = "Label77"
        Me.Label77.Text = "Blocco 5:"
        Me.Label77.AutoSize = True
        '
        'txtlbk5
        '
        Me.GroupBox2.Controls.Add(Me.txtlbk5)
        Me.txtlbk5.Location = New System.Drawing.Point(117, 126)
        Me.txtlbk5.Size = New System.Drawing.Size(78, 19)
        Me.txtlbk5.Name = "txtlbk5"
        '
        'txtlbk6
        '
        Me.GroupBox2.Controls.Add(Me.txtlbk6)
        Me.txtlbk6.Location = New System.Drawing.Point(117, 148)
        Me.txtlbk6.Size = New System.Drawing.Size(78, 19)
        Me.txtlbk6.Name = "txtlbk6"
        '
        'txtlbk7
        '
        Me.GroupBox2.Controls.Add(Me.txtlbk7)
        Me.txtlbk7.Location = New System.Drawing.Point(117, 170)
        Me.txtlbk7.Size = New System.Drawing.Size(78, 19)
        Me.txtlbk7.Name = "txtlbk7"
        '
        'btk1
        '
        Me.TabPage4.Controls.Add(Me.btk1)
        '
        'btk2
        '
        Me.TabPage4.Controls.Add(Me.btk2)
        '
        'btk3
        '
        Me.TabPage4.Controls.Add(Me.btk3)
        '
        'btk4
        '
        Me.TabPage4.Controls.Add(Me.btk4)
        '
        'btk5
        '
        Me.TabPage4.Controls.Add(Me.btk5)
        '
        'Button11
        '
        Me.TabPage4.Controls.Add(Me.Button11)
        '
        'Panel47
        '
        Me.TabPage4.Controls.Add(Me.Panel47)
        Me.Panel47.Location = New System.Drawing.Point(480, 300)
        Me.Panel47.Size = New System.Drawing.Size(480, 80)
        Me.Panel47.Name = "Panel47"
        '
        'Label221
        '
        Me.Panel47.Controls.Add(Me.Label221)
        Me.Label221.Location = New System.Drawing.Point(4, 6)
        Me.Label221.Size = New System.Drawing.Size(60, 16)
        Me.Label221.Name = "Label221"
        Me.Label221.Text = "AT"
        Me.Label221.AutoSize = True
        '
        'TextBox6
        '
        Me.Panel47.Controls.Add(Me.TextBox6)
        Me.TextBox6.Location = New System.Drawing.Point(70, 4)
        Me.TextBox6.Size = New System.Drawing.Size(110, 22)
        Me.TextBox6.Name = "TextBox6"
        '
        'Label231
        '
        Me.Panel47.Controls.Add(Me.Label231)
        Me.Label231.Location = New System.Drawing.Point(190, 6)
        Me.Label231.Size = New System.Drawing.Size(60, 16)
        Me.Label231.Name = "Label231"
        Me.Label231.Text = "Risp."
        Me.Label231.AutoSize = True
        '
        'TextBox7
        '
        Me.Panel47.Controls.Add(Me.TextBox7)
        Me.TextBox7.Location = New System.Drawing.Point(256, 4)
        Me.TextBox7.Size = New System.Drawing.Size(110, 22)
        Me.TextBox7.Name = "TextBox7"
        '
        'Label239
        '
        Me.Panel47.Controls.Add(Me.Label239)
        Me.Label239.Location = New System.Drawing.Point(4, 34)
        Me.Label239.Size = New System.Drawing.Size(60, 16)
        Me.Label239.Name = "Label239"
        Me.Label239.Text = "ARMk"
        Me.Label239.AutoSize = True
        '
        'TextBox8
        '
        Me.Panel47.Controls.Add(Me.TextBox8)
        Me.TextBox8.Location = New System.Drawing.Point(70, 32)
        Me.TextBox8.Size = New System.Drawing.Size(110, 22)
        Me.TextBox8.Name = "TextBox8"
        '
        'TextBox9
        '
        Me.Panel47.Controls.Add(Me.TextBox9)
        Me.TextBox9.Location = New System.Drawing.Point(190, 32)
        Me.TextBox9.Size = New System.Drawing.Size(110, 22)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Text = "0"
        '
        'CheckBox2
        '
        Me.Panel47.Controls.Add(Me.CheckBox2)
        Me.CheckBox2.Location = New System.Drawing.Point(310, 34)
        Me.CheckBox2.Size = New System.Drawing.Size(80, 20)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Text = "LTE"
        '
        'Button18
        '
        Me.Panel47.Controls.Add(Me.Button18)
        Me.Button18.Location = New System.Drawing.Point(400, 30)
        Me.Button18.Size = New System.Drawing.Size(70, 26)
        Me.Button18.Name = "Button18"
        Me.Button18.Text = "Set ARMk"
        '
        'Button1
        '
        Me.TabPage4.Controls.Add(Me.Button1)
        Me.Button1.Location = New System.Drawing.Point(7, 352)
        Me.Button1.Size = New System.Drawing.Size(110, 28)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Button1"
        '
        'Button7
        '
        Me.TabPage4.Controls.Add(Me.Button7)
        Me.Button7.Location = New System.Drawing.Point(122, 352)
        Me.Button7.Size = New System.Drawing.Size(110, 28)
        Me.Button7.Name = "Button7"
        Me.Button7.Text = "Button7"
        '
        'Button8
        '
        Me.TabPage4.Controls.Add(Me.Button8)
        Me.Button8.Location = New System.Drawing.Point(237, 352)
        Me.Button8.Size = New System.Drawing.Size(110, 28)
        Me.Button8.Name = "Button8"
        Me.Button8.Text = "Button8"
        '
        'Button9
        '
        Me.TabPage4.Controls.Add(Me.Button9)
        Me.Button9.Location = New System.Drawing.Point(352, 352)
        Me.Button9.Size = New System.Drawing.Size(110, 28)
        Me.Button9.Name = "Button9"
        Me.Button9.Text = "Button9"
        '
        'Label12
        '
        Me.TabPage4.Controls.Add(Me.Label12)
        Me.Label12.Location = New System.Drawing.Point(7, 388)
        Me.Label12.Size = New System.Drawing.Size(60, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "TIME"
        Me.Label12.AutoSize = True
        '
        'txtTime
        '
        Me.TabPage4.Controls.Add(Me.txtTime)
        Me.txtTime.Location = New System.Drawing.Point(70, 386)
        Me.txtTime.Size = New System.Drawing.Size(160, 22)
        Me.txtTime.Name = "txtTime"
        '
        'btnReadTime
        '
        Me.TabPage4.Controls.Add(Me.btnReadTime)
        Me.btnReadTime.Location = New System.Drawing.Point(240, 384)
        Me.btnReadTime.Size = New System.Drawing.Size(110, 28)
        Me.btnReadTime.Name = "btnReadTime"
        Me.btnReadTime.Text = "Leggi ora"
        '
        'labelTime
        '
        Me.TabPage4.Controls.Add(Me.labelTime)
        Me.labelTime.Location = New System.Drawing.Point(360, 390)
        Me.labelTime.Size = New System.Drawing.Size(100, 16)
        Me.labelTime.Name = "labelTime"
        Me.labelTime.AutoSize = True
        '
        'GroupBox23
        '
        Me.TabPage4.Controls.Add(Me.GroupBox23)
        Me.GroupBox23.Location = New System.Drawing.Point(480, 384)
        Me.GroupBox23.Size = New System.Drawing.Size(480, 40)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Text = "Note"
        '
        'Label129
        '
        Me.GroupBox23.Controls.Add(Me.Label129)
        Me.Label129.Location = New System.Drawing.Point(6, 18)
        Me.Label129.Size = New System.Drawing.Size(20, 16)
        Me.Label129.Name = "Label129"
        Me.Label129.Text = "0"
        Me.Label129.AutoSize = True
        '
        'txtNote0
        '
        Me.GroupBox23.Controls.Add(Me.txtNote0)
        Me.txtNote0.Location = New System.Drawing.Point(28, 14)
        Me.txtNote0.Size = New System.Drawing.Size(80, 22)
        Me.txtNote0.Name = "txtNote0"
        '
        'Label130
        '
        Me.GroupBox23.Controls.Add(Me.Label130)
        Me.Label130.Location = New System.Drawing.Point(118, 18)
        Me.Label130.Size = New System.Drawing.Size(20, 16)
        Me.Label130.Name = "Label130"
        Me.Label130.Text = "1"
        Me.Label130.AutoSize = True
        '
        'txtNote1
        '
        Me.GroupBox23.Controls.Add(Me.txtNote1)
        Me.txtNote1.Location = New System.Drawing.Point(140, 14)
        Me.txtNote1.Size = New System.Drawing.Size(80, 22)
        Me.txtNote1.Name = "txtNote1"
        '
        'Label131
        '
        Me.GroupBox23.Controls.Add(Me.Label131)
        Me.Label131.Location = New System.Drawing.Point(230, 18)
        Me.Label131.Size = New System.Drawing.Size(20, 16)
        Me.Label131.Name = "Label131"
        Me.Label131.Text = "2"
        Me.Label131.AutoSize = True
        '
        'txtNote2
        '
        Me.GroupBox23.Controls.Add(Me.txtNote2)
        Me.txtNote2.Location = New System.Drawing.Point(252, 14)
        Me.txtNote2.Size = New System.Drawing.Size(80, 22)
        Me.txtNote2.Name = "txtNote2"
        '
        'Label132
        '
        Me.GroupBox23.Controls.Add(Me.Label132)
        Me.Label132.Location = New System.Drawing.Point(342, 18)
        Me.Label132.Size = New System.Drawing.Size(20, 16)
        Me.Label132.Name = "Label132"
        Me.Label132.Text = "3"
        Me.Label132.AutoSize = True
        '
        'txtNote3
        '
        Me.GroupBox23.Controls.Add(Me.txtNote3)
        Me.txtNote3.Location = New System.Drawing.Point(364, 14)
        Me.txtNote3.Size = New System.Drawing.Size(80, 22)
        Me.txtNote3.Name = "txtNote3"
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart11()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formBase))
        '
        'btnBlackBox
        '
        Me.dg.Controls.Add(Me.btnBlackBox)
        '
        'rbGenerico
        '
        Me.dg.Controls.Add(Me.rbGenerico)
        Me.rbGenerico.Location = New System.Drawing.Point(416, 48)
        Me.rbGenerico.Size = New System.Drawing.Size(100, 20)
        Me.rbGenerico.Name = "rbGenerico"
        Me.rbGenerico.Text = "Generico"
        '
        'rbSIM900
        '
        Me.dg.Controls.Add(Me.rbSIM900)
        Me.rbSIM900.Location = New System.Drawing.Point(202, 54)
        Me.rbSIM900.Size = New System.Drawing.Size(100, 20)
        Me.rbSIM900.Name = "rbSIM900"
        Me.rbSIM900.Text = "SIM900"
        '
        'rbSIM800F
        '
        Me.dg.Controls.Add(Me.rbSIM800F)
        Me.rbSIM800F.Location = New System.Drawing.Point(416, 72)
        Me.rbSIM800F.Size = New System.Drawing.Size(100, 20)
        Me.rbSIM800F.Name = "rbSIM800F"
        Me.rbSIM800F.Text = "SIM800F"
        '
        'rbSIM800C
        '
        Me.rbSIM800C.Location = New System.Drawing.Point(370, 96)
        Me.rbSIM800C.Size = New System.Drawing.Size(100, 20)
        Me.rbSIM800C.Name = "rbSIM800C"
        Me.rbSIM800C.Text = "SIM800C"
        '
        'rb4G
        '
        Me.dg.Controls.Add(Me.rb4G)
        Me.rb4G.Location = New System.Drawing.Point(474, 96)
        Me.rb4G.Size = New System.Drawing.Size(100, 20)
        Me.rb4G.Name = "rb4G"
        Me.rb4G.Text = "4G"
        '
        'txt4G
        '
        Me.dg.Controls.Add(Me.txt4G)
        Me.txt4G.Location = New System.Drawing.Point(370, 120)
        Me.txt4G.Size = New System.Drawing.Size(100, 22)
        Me.txt4G.Name = "txt4G"
        '
        'chkEco
        '
        Me.dg.Controls.Add(Me.chkEco)
        Me.chkEco.Location = New System.Drawing.Point(474, 120)
        Me.chkEco.Size = New System.Drawing.Size(100, 20)
        Me.chkEco.Name = "chkEco"
        Me.chkEco.Text = "Eco"
        '
        'PictureBox9
        '
        Me.dg.Controls.Add(Me.PictureBox9)
        Me.PictureBox9.Location = New System.Drawing.Point(520, 48)
        Me.PictureBox9.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox9.Name = "PictureBox9"
        '
        'Panel22
        '
        Me.dg.Controls.Add(Me.Panel22)
        Me.Panel22.Location = New System.Drawing.Point(474, 144)
        Me.Panel22.Size = New System.Drawing.Size(60, 40)
        Me.Panel22.Name = "Panel22"
        '
        'Panel3
        '
        Me.dg.Controls.Add(Me.Panel3)
        Me.Panel3.Location = New System.Drawing.Point(370, 146)
        Me.Panel3.Size = New System.Drawing.Size(60, 40)
        Me.Panel3.Name = "Panel3"
        '
        'Label64
        '
        Me.dg.Controls.Add(Me.Label64)
        Me.Label64.Location = New System.Drawing.Point(4, 148)
        Me.Label64.Size = New System.Drawing.Size(80, 16)
        Me.Label64.Name = "Label64"
        Me.Label64.Text = "Label64"
        Me.Label64.AutoSize = True
        '
        'Label215
        '
        Me.dg.Controls.Add(Me.Label215)
        Me.Label215.Location = New System.Drawing.Point(4, 168)
        Me.Label215.Size = New System.Drawing.Size(80, 16)
        Me.Label215.Name = "Label215"
        Me.Label215.Text = "Label215"
        Me.Label215.AutoSize = True
        '
        'Label70
        '
        Me.dg.Controls.Add(Me.Label70)
        Me.Label70.Location = New System.Drawing.Point(434, 188)
        Me.Label70.Size = New System.Drawing.Size(80, 16)
        Me.Label70.Name = "Label70"
        Me.Label70.Text = "Label70"
        Me.Label70.AutoSize = True
        '
        'Label91
        '
        Me.dg.Controls.Add(Me.Label91)
        Me.Label91.Location = New System.Drawing.Point(326, 204)
        Me.Label91.Size = New System.Drawing.Size(80, 16)
        Me.Label91.Name = "Label91"
        Me.Label91.Text = "Label91"
        Me.Label91.AutoSize = True
        '
        'Label112
        '
        Me.dg.Controls.Add(Me.Label112)
        Me.Label112.Location = New System.Drawing.Point(410, 208)
        Me.Label112.Size = New System.Drawing.Size(80, 16)
        Me.Label112.Name = "Label112"
        Me.Label112.Text = "Label112"
        Me.Label112.AutoSize = True
        '
        'Label138
        '
        Me.dg.Controls.Add(Me.Label138)
        Me.Label138.Location = New System.Drawing.Point(494, 208)
        Me.Label138.Size = New System.Drawing.Size(80, 16)
        Me.Label138.Name = "Label138"
        Me.Label138.Text = "Label138"
        Me.Label138.AutoSize = True
        '
        'Label139
        '
        Me.dg.Controls.Add(Me.Label139)
        Me.Label139.Location = New System.Drawing.Point(326, 224)
        Me.Label139.Size = New System.Drawing.Size(80, 16)
        Me.Label139.Name = "Label139"
        Me.Label139.Text = "Label139"
        Me.Label139.AutoSize = True
        '
        'Label140
        '
        Me.dg.Controls.Add(Me.Label140)
        Me.Label140.Location = New System.Drawing.Point(410, 228)
        Me.Label140.Size = New System.Drawing.Size(80, 16)
        Me.Label140.Name = "Label140"
        Me.Label140.Text = "Label140"
        Me.Label140.AutoSize = True
        '
        'Label141
        '
        Me.dg.Controls.Add(Me.Label141)
        Me.Label141.Location = New System.Drawing.Point(494, 228)
        Me.Label141.Size = New System.Drawing.Size(80, 16)
        Me.Label141.Name = "Label141"
        Me.Label141.Text = "Label141"
        Me.Label141.AutoSize = True
        '
        'Label163
        '
        Me.dg.Controls.Add(Me.Label163)
        Me.Label163.Location = New System.Drawing.Point(424, 248)
        Me.Label163.Size = New System.Drawing.Size(80, 16)
        Me.Label163.Name = "Label163"
        Me.Label163.Text = "Label163"
        Me.Label163.AutoSize = True
        '
        'Label172
        '
        Me.dg.Controls.Add(Me.Label172)
        Me.Label172.Location = New System.Drawing.Point(508, 248)
        Me.Label172.Size = New System.Drawing.Size(80, 16)
        Me.Label172.Name = "Label172"
        Me.Label172.Text = "Label172"
        Me.Label172.AutoSize = True
        '
        'Label176
        '
        Me.dg.Controls.Add(Me.Label176)
        Me.Label176.Location = New System.Drawing.Point(424, 268)
        Me.Label176.Size = New System.Drawing.Size(80, 16)
        Me.Label176.Name = "Label176"
        Me.Label176.Text = "Label176"
        Me.Label176.AutoSize = True
        '
        'Label177
        '
        Me.dg.Controls.Add(Me.Label177)
        Me.Label177.Location = New System.Drawing.Point(508, 268)
        Me.Label177.Size = New System.Drawing.Size(80, 16)
        Me.Label177.Name = "Label177"
        Me.Label177.Text = "Label177"
        Me.Label177.AutoSize = True
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(326, 280)
        Me.Label17.Size = New System.Drawing.Size(80, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Label17"
        Me.Label17.AutoSize = True
        '
        'btnClearModif
        '
        Me.btnClearModif.Location = New System.Drawing.Point(410, 288)
        Me.btnClearModif.Size = New System.Drawing.Size(110, 28)
        Me.btnClearModif.Name = "btnClearModif"
        Me.btnClearModif.Text = "Annulla modifiche"
        '
        'txtident
        '
        Me.txtident.Location = New System.Drawing.Point(348, 398)
        Me.txtident.Size = New System.Drawing.Size(100, 22)
        Me.txtident.Name = "txtident"
        Me.txtident.Text = "0"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(4, 2)
        Me.Label25.Size = New System.Drawing.Size(150, 16)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "TAMPER"
        Me.Label25.AutoSize = True
        '
        'rbNoTamper
        '
        Me.rbNoTamper.Location = New System.Drawing.Point(4, 20)
        Me.rbNoTamper.Size = New System.Drawing.Size(150, 18)
        Me.rbNoTamper.Name = "rbNoTamper"
        Me.rbNoTamper.Text = "Nessun tamper"
        '
        'rbTamperOpen
        '
        Me.rbTamperOpen.Location = New System.Drawing.Point(4, 40)
        Me.rbTamperOpen.Size = New System.Drawing.Size(150, 18)
        Me.rbTamperOpen.Name = "rbTamperOpen"
        Me.rbTamperOpen.Text = "Tamper aperto"
        '
        'rbTamperClose
        '
        Me.rbTamperClose.Checked = True
        Me.rbTamperClose.Location = New System.Drawing.Point(4, 60)
        Me.rbTamperClose.Size = New System.Drawing.Size(150, 18)
        Me.rbTamperClose.Name = "rbTamperClose"
        Me.rbTamperClose.Text = "Tamper chiuso"
        '
        'PictureBox7
        '
        Me.PictureBox7.Location = New System.Drawing.Point(196, 2)
        Me.PictureBox7.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox7.Name = "PictureBox7"
        '
        'chkTxTamperAlarm
        '
        Me.chkTxTamperAlarm.Location = New System.Drawing.Point(4, 82)
        Me.chkTxTamperAlarm.Size = New System.Drawing.Size(200, 18)
        Me.chkTxTamperAlarm.Name = "chkTxTamperAlarm"
        Me.chkTxTamperAlarm.Text = "Trasmetti allarme"
        '
        'chkTxTamperRestore
        '
        Me.chkTxTamperRestore.Location = New System.Drawing.Point(4, 102)
        Me.chkTxTamperRestore.Size = New System.Drawing.Size(200, 18)
        Me.chkTxTamperRestore.Name = "chkTxTamperRestore"
        Me.chkTxTamperRestore.Text = "Trasmetti ripristino"
        '
        'chkTamperRelay
        '
        Me.chkTamperRelay.Location = New System.Drawing.Point(4, 138)
        Me.chkTamperRelay.Size = New System.Drawing.Size(60, 18)
        Me.chkTamperRelay.Name = "chkTamperRelay"
        Me.chkTamperRelay.Text = "Relè"
        '
        'chkTamperSirInt
        '
        Me.chkTamperSirInt.Location = New System.Drawing.Point(4, 158)
        Me.chkTamperSirInt.Size = New System.Drawing.Size(104, 18)
        Me.chkTamperSirInt.Name = "chkTamperSirInt"
        Me.chkTamperSirInt.Text = "Sirena int."
        '
        'chkTamperSirExt
        '
        Me.chkTamperSirExt.Location = New System.Drawing.Point(4, 176)
        Me.chkTamperSirExt.Size = New System.Drawing.Size(104, 18)
        Me.chkTamperSirExt.Name = "chkTamperSirExt"
        Me.chkTamperSirExt.Text = "Sirena est."
        '
        'Label232
        '
        Me.Label232.Location = New System.Drawing.Point(4, 4)
        Me.Label232.Size = New System.Drawing.Size(60, 14)
        Me.Label232.Name = "Label232"
        Me.Label232.Text = "RELE'"
        '
        'Label216
        '
        Me.Label216.Location = New System.Drawing.Point(68, 4)
        Me.Label216.Size = New System.Drawing.Size(90, 16)
        Me.Label216.Name = "Label216"
        Me.Label216.Text = "Allarme"
        Me.Label216.AutoSize = True
        '
        'txtAllarme
        '
        Me.txtAllarme.Location = New System.Drawing.Point(162, 4)
        Me.txtAllarme.Size = New System.Drawing.Size(50, 20)
        Me.txtAllarme.Name = "txtAllarme"
        Me.txtAllarme.Text = "0"
        '
        'Label217
        '
        Me.Label217.Location = New System.Drawing.Point(4, 24)
        Me.Label217.Size = New System.Drawing.Size(90, 16)
        Me.Label217.Name = "Label217"
        Me.Label217.Text = "Al giorno"
        Me.Label217.AutoSize = True
        '
        'txtAlGiorno
        '
        Me.txtAlGiorno.Location = New System.Drawing.Point(98, 24)
        Me.txtAlGiorno.Size = New System.Drawing.Size(50, 20)
        Me.txtAlGiorno.Name = "txtAlGiorno"
        Me.txtAlGiorno.Text = "0"
        '
        'Label218
        '
        Me.Label218.Location = New System.Drawing.Point(4, 44)
        Me.Label218.Size = New System.Drawing.Size(90, 16)
        Me.Label218.Name = "Label218"
        Me.Label218.Text = "Smetti"
        Me.Label218.AutoSize = True
        '
        'txtSmetti
        '
        Me.txtSmetti.Location = New System.Drawing.Point(152, 28)
        Me.txtSmetti.Size = New System.Drawing.Size(50, 20)
        Me.txtSmetti.Name = "txtSmetti"
        Me.txtSmetti.Text = "0"
        '
        'Label219
        '
        Me.Label219.Location = New System.Drawing.Point(98, 48)
        Me.Label219.Size = New System.Drawing.Size(40, 16)
        Me.Label219.Name = "Label219"
        Me.Label219.Text = "[min]"
        Me.Label219.AutoSize = True
        '
        'lblC0
        '
        Me.lblC0.Location = New System.Drawing.Point(118, 22)
        Me.lblC0.Size = New System.Drawing.Size(52, 48)
        Me.lblC0.Name = "lblC0"
        Me.lblC0.AutoSize = True
        '
        'lblL
        '
        Me.lblL.Location = New System.Drawing.Point(394, 4)
        Me.lblL.Size = New System.Drawing.Size(30, 30)
        Me.lblL.Name = "lblL"
        Me.lblL.AutoSize = True
        '
        'lbl220F
        '
        Me.lbl220F.Location = New System.Drawing.Point(428, 4)
        Me.lbl220F.Size = New System.Drawing.Size(30, 30)
        Me.lbl220F.Name = "lbl220F"
        Me.lbl220F.AutoSize = True
        '
        'lbl220
        '
        Me.lbl220.Location = New System.Drawing.Point(462, 4)
        Me.lbl220.Size = New System.Drawing.Size(30, 30)
        Me.lbl220.Name = "lbl220"
        Me.lbl220.AutoSize = True
        '
        'lblBC
        '
        Me.lblBC.Location = New System.Drawing.Point(496, 4)
        Me.lblBC.Size = New System.Drawing.Size(30, 30)
        Me.lblBC.Name = "lblBC"
        Me.lblBC.AutoSize = True
        '
        'lblTp
        '
        Me.lblTp.Location = New System.Drawing.Point(312, 20)
        Me.lblTp.Size = New System.Drawing.Size(30, 30)
        Me.lblTp.Name = "lblTp"
        Me.lblTp.AutoSize = True
        '
        'lblJ
        '
        Me.lblJ.Location = New System.Drawing.Point(116, 4)
        Me.lblJ.Size = New System.Drawing.Size(30, 30)
        Me.lblJ.Name = "lblJ"
        Me.lblJ.AutoSize = True
        '
        'lblS
        '
        Me.lblS.Location = New System.Drawing.Point(4, 20)
        Me.lblS.Size = New System.Drawing.Size(30, 30)
        Me.lblS.Name = "lblS"
        Me.lblS.AutoSize = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(4, 36)
        Me.Button6.Size = New System.Drawing.Size(44, 28)
        Me.Button6.Name = "Button6"
        Me.Button6.Text = "CID"
        '
        'btnInfoCID
        '
        Me.btnInfoCID.Location = New System.Drawing.Point(210, 18)
        Me.btnInfoCID.Size = New System.Drawing.Size(26, 26)
        Me.btnInfoCID.Name = "btnInfoCID"
        Me.btnInfoCID.Text = "?"
        '
        'txtMaxDay
        '
        Me.txtMaxDay.Location = New System.Drawing.Point(4, 18)
        Me.txtMaxDay.Size = New System.Drawing.Size(60, 22)
        Me.txtMaxDay.Name = "txtMaxDay"
        Me.txtMaxDay.Text = "140"
        '
        'btnSynoptic
        '
        Me.btnSynoptic.Location = New System.Drawing.Point(684, 4)
        Me.btnSynoptic.Size = New System.Drawing.Size(140, 40)
        Me.btnSynoptic.Name = "btnSynoptic"
        Me.btnSynoptic.Text = "SINOTTICO ZONE"
        '
        'btnWireless
        '
        Me.btnWireless.Location = New System.Drawing.Point(684, 48)
        Me.btnWireless.Size = New System.Drawing.Size(140, 40)
        Me.btnWireless.Name = "btnWireless"
        Me.btnWireless.Text = "DISPOSITIVI WIRELESS"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "rssi0.png")
        Me.ImageList1.Images.SetKeyName(1, "rssi1.png")
        Me.ImageList1.Images.SetKeyName(2, "rssi2.png")
        Me.ImageList1.Images.SetKeyName(3, "rssi3.png")
        Me.ImageList1.Images.SetKeyName(4, "rssi4.png")
        Me.ImageList1.Images.SetKeyName(5, "rssi5.png")
        '
        'ctmsZone
        '
        Me.ctmsZone.Name = "ctmsZone"
        Me.ctmsZone.Size = New System.Drawing.Size(61, 4)
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.Text = "BindingNavigatorMoveFirstItem"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.Text = "BindingNavigatorMovePreviousItem"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Text = "BindingNavigatorSeparator"
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Text = "BindingNavigatorPositionItem"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Text = "BindingNavigatorCountItem"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Text = "BindingNavigatorSeparator1"
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        '
        'TimerStart
        '
        Me.TimerStart.Interval = 500
    End Sub

End Class
