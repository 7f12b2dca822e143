' Declares the instance state of a Windows Forms partial class: control fields, status colors
' written as HTML hex strings, flags and buffers for serial, USB, TCP and UDP links, System.Timers
' timers, label and checkbox arrays, and parameter blocks. No methods appear here. The fields are
' form-wide state that the class's methods share. Every field starts at its VB default when the
' form is constructed: False, 0 or Nothing. Code must therefore assign arrays and object fields
' before it indexes them or calls into them. The Imports bring WMI, socket, serial and
' helper-class members into scope for the whole class.
Imports System.Management                   ' add Reference.. System.Management
Imports System.Net
Imports System.Net.Sockets
Imports System.ComponentModel
Imports System.IO.Ports
Imports RALRINIA.clsMixFunction

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class formBase
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets Handles clauses in this class bind to each control's events. Each
    ''' field stays Nothing until it is assigned. Assigning a new instance moves those Handles
    ''' bindings to the new object, and setting it to Nothing unhooks them.
    ''' </summary>
    Friend WithEvents chkNoAudio3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoAudio2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoAudio1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSpeedInsert As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnScanKeyb As System.Windows.Forms.Button
    Friend WithEvents lblWarnScan As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents txtExp8 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents txtExp7 As System.Windows.Forms.TextBox
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents txtExp6 As System.Windows.Forms.TextBox
    Friend WithEvents Label164 As System.Windows.Forms.Label
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents txtExp1 As System.Windows.Forms.TextBox
    Friend WithEvents txtExp5 As System.Windows.Forms.TextBox
    Friend WithEvents txtExp2 As System.Windows.Forms.TextBox
    Friend WithEvents txtExp3 As System.Windows.Forms.TextBox
    Friend WithEvents txtExp4 As System.Windows.Forms.TextBox
    Friend WithEvents Label167 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents pnlUscite As System.Windows.Forms.Panel
    Friend WithEvents rbTamperClose As System.Windows.Forms.RadioButton
    Friend WithEvents rbNoTamper As System.Windows.Forms.RadioButton
    Friend WithEvents rbTamperOpen As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents chkTamperSirInt As System.Windows.Forms.CheckBox
    Friend WithEvents chkTxTamperRestore As System.Windows.Forms.CheckBox
    Friend WithEvents chkTxTamperAlarm As System.Windows.Forms.CheckBox
    Friend WithEvents chkTamperSirExt As System.Windows.Forms.CheckBox
    Friend WithEvents chkTamperRelay As System.Windows.Forms.CheckBox
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents txtNumeroSchede As System.Windows.Forms.TextBox
    Friend WithEvents btnTelecLearn As System.Windows.Forms.Button
    Friend WithEvents pnlLearn As System.Windows.Forms.Panel
    Friend WithEvents btnStopLearnTelec As System.Windows.Forms.Button
    Friend WithEvents lblLearnTelec As System.Windows.Forms.Label
    Friend WithEvents txtUt As System.Windows.Forms.TextBox
    Friend WithEvents pnlWarnLight As System.Windows.Forms.Panel
    Friend WithEvents Label169 As System.Windows.Forms.Label
    Friend WithEvents chkMaskTamper As System.Windows.Forms.CheckBox
    Friend WithEvents Label170 As System.Windows.Forms.Label
    Friend WithEvents btnPause As System.Windows.Forms.Button
    Friend WithEvents btnIconDisplay_2 As System.Windows.Forms.Button
    Friend WithEvents btnClearTelecom As System.Windows.Forms.Button
    Friend WithEvents pnlDB As System.Windows.Forms.Panel
    Friend WithEvents lblArchivio As System.Windows.Forms.Label
    Friend WithEvents btnCloseDB As System.Windows.Forms.Button
    Friend WithEvents chkLife As System.Windows.Forms.CheckBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents lblDataArchivio As System.Windows.Forms.Label
    Friend WithEvents lblIdentArchivio As System.Windows.Forms.Label
    Friend WithEvents lblCodeDB As System.Windows.Forms.Label
    Friend WithEvents Label175 As System.Windows.Forms.Label
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents lblDB As System.Windows.Forms.Label
    Friend WithEvents rbCopia As System.Windows.Forms.CheckBox
    Friend WithEvents Label176 As System.Windows.Forms.Label
    Friend WithEvents Label177 As System.Windows.Forms.Label
    Friend WithEvents pnlId3 As System.Windows.Forms.Panel
    Friend WithEvents lblInput8 As System.Windows.Forms.Label
    Friend WithEvents pcbSockOn As System.Windows.Forms.PictureBox
    Friend WithEvents pnlSERVER As System.Windows.Forms.Panel
    Friend WithEvents btnOkView As System.Windows.Forms.Button
    Friend WithEvents Label224 As System.Windows.Forms.Label
    Friend WithEvents btnLogOn As System.Windows.Forms.Button
    Friend WithEvents Panel26 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tlstrDefault As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents SetDefaultToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnnullaModificheToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlStartx As System.Windows.Forms.Panel
    Friend WithEvents lblSito As System.Windows.Forms.Label
    Friend WithEvents gbServerSettings As System.Windows.Forms.GroupBox
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents Panel30 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents gbMODEM As System.Windows.Forms.GroupBox
    Friend WithEvents btnCloseCom As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents btnSetTranspGsm As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents btnSetTranspIOT As System.Windows.Forms.Button
    Friend WithEvents txtident As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents gbiOT As System.Windows.Forms.GroupBox
    Friend WithEvents chkIOT As System.Windows.Forms.CheckBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents txtAccountIOT As System.Windows.Forms.TextBox
    Friend WithEvents Label225 As System.Windows.Forms.Label
    Friend WithEvents txtMaxiOTz As System.Windows.Forms.TextBox
    Friend WithEvents txtFiltroIOT As System.Windows.Forms.TextBox
    Friend WithEvents txtMaxDay As System.Windows.Forms.TextBox
    Friend WithEvents Label227 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label229 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents rbOne As System.Windows.Forms.RadioButton
    Friend WithEvents rbPlatinum As System.Windows.Forms.RadioButton
    Friend WithEvents rbSilver As System.Windows.Forms.RadioButton
    Friend WithEvents rbGold As System.Windows.Forms.RadioButton
    Friend WithEvents chkFwIOT As System.Windows.Forms.CheckBox
    Friend WithEvents chkSelectON As System.Windows.Forms.CheckBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label204 As System.Windows.Forms.Label
    Friend WithEvents lblTamperAperto As System.Windows.Forms.Label
    Friend WithEvents btnCellScan As System.Windows.Forms.Button
    Friend WithEvents btnWT As System.Windows.Forms.Button
    Friend WithEvents btnNewSCan As System.Windows.Forms.Button
    Friend WithEvents btnCheckIoT As System.Windows.Forms.Button
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents lblTak5 As System.Windows.Forms.Label
    Friend WithEvents lblTak4 As System.Windows.Forms.Label
    Friend WithEvents lblTak3 As System.Windows.Forms.Label
    Friend WithEvents lblTak2 As System.Windows.Forms.Label
    Friend WithEvents lblTaK1 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label216 As System.Windows.Forms.Label
    Friend WithEvents txtAlGiorno As System.Windows.Forms.TextBox
    Friend WithEvents txtAllarme As System.Windows.Forms.TextBox
    Friend WithEvents Panel47 As System.Windows.Forms.Panel
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label220 As System.Windows.Forms.Label
    Friend WithEvents Label222 As System.Windows.Forms.Label
    Friend WithEvents Label223 As System.Windows.Forms.Label
    Friend WithEvents Label231 As System.Windows.Forms.Label
    Friend WithEvents Label232 As System.Windows.Forms.Label
    Friend WithEvents Label239 As System.Windows.Forms.Label
    Friend WithEvents Label221 As System.Windows.Forms.Label
    Friend WithEvents Label233 As System.Windows.Forms.Label
    Friend WithEvents Label242 As System.Windows.Forms.Label
    Friend WithEvents Label243 As System.Windows.Forms.Label
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents rbIP As System.Windows.Forms.RadioButton
    Friend WithEvents rbOPENLTE As System.Windows.Forms.RadioButton
    Friend WithEvents rbBande As System.Windows.Forms.RadioButton
    Friend WithEvents rbCereg As System.Windows.Forms.RadioButton
    Friend WithEvents rbEsci As System.Windows.Forms.RadioButton
    Friend WithEvents rbRESET As System.Windows.Forms.RadioButton
    Friend WithEvents rbPOFF As System.Windows.Forms.RadioButton
    Friend WithEvents rbCloseLte As System.Windows.Forms.RadioButton
    Friend WithEvents rbconn As System.Windows.Forms.RadioButton
    Friend WithEvents rbiliad As System.Windows.Forms.RadioButton
    Friend WithEvents Label4G As System.Windows.Forms.Label
    Friend WithEvents Label245 As System.Windows.Forms.Label
    Friend WithEvents Label244 As System.Windows.Forms.Label
    Friend WithEvents Label246 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These are typed grid column objects. A DataGridViewComboBoxColumn cell value that is not
    ''' among the column's items makes the grid raise DataError. Check-box column cells hold
    ''' Boolean-style values, not text.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn2 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn3 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumLocale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumCentro As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Impiego As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents spontanea As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Tin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Toff As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ritout As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ritardoin As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents relay As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents sirena As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Colors are kept as HTML hex strings rather than Color values, so they must be converted
    ''' before painting. regular and iconregular hold the same value, as do battscar and
    ''' noacfilteron. Changing one of a pair does not change the other.
    ''' </summary>
    Private Const notavailable As String = "#808080"
    Private Const regular As String = "#9ACD32"
    Private Const iconregular As String = "#9ACD32"
    Private Const active As String = "#FF0000"
    Private Const excluded As String = "#FFFFFF"
    Private Const disabled As String = "#B0C4DE"
    Private Const battscar As String = "#FFD700"
    Private Const noacfilteron As String = "#FFD700"
    Private Const normalcolor As String = "#DCDCDC"

    ''' <summary>
    ''' Public and defaults to False, so any code holding the form reference can read or flip it.
    ''' </summary>
    Public FullSize As Boolean

    ''' <summary>
    ''' These public Boolean switches all start False, so each stays off until some code sets it.
    ''' </summary>
    Public myDEBUG As Boolean
    Public Collaudo As Boolean
    Public MaskDebug As Boolean
    Public MaskDataLog As Boolean
    Public ViewIoT As Boolean

    'Inizio definizioni delle classi/moduli/variabili per i server
    Public UserName As String
    Public Const Password As String = "admin"
    ' gestisce dissociaz. tra evento seriale e xml. Serve xche ho il serial$DataReceived con un suo invoke
    Friend Event WriteRequest As WriteRequestEventHandler ' dichiarato all'interno della class form
    ''' <summary>
    ''' Private flag that starts False when the form is created.
    ''' </summary>
    Private sganciamento As Boolean

    ''' <summary>
    ''' The default value 0 matches none of the listed protocol codes, so code that switches on this
    ''' value sees an unlisted case until it is assigned.
    ''' </summary>
    Public WebProtocol As Integer         ' 1= provaengine  2= Easysetup  3= mysql
    ''' <summary>
    ''' Address and port are held separately from serverDeviceEndPoint, so changing one does not
    ''' update the endpoint. An IPEndPoint built from a port outside 0–65535 throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Private sAddr As IPAddress
    Private sPortDevice As Integer
    Private listenUdpPort As Integer
    Private serverDeviceEndPoint As System.Net.IPEndPoint
    ''' <summary>
    ''' Public, so other forms holding this form reference can reach the server object. It is
    ''' Nothing until created.
    ''' </summary>
    Public MyServerDevice As TcpCommServer
    Private Centrale_AlarmX As Boolean
    Public startup As Boolean

    '/////////////////////////////////////////////////////////////////////////////////////
    '/////////////       RECEIVE EVENTI DA MODULI/////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////////////////
    Private WithEvents evCODICI As formCODICI
    ''' <summary>
    ''' WithEvents fields for other forms. Their events reach Handles methods of this class only
    ''' while the field refers to the raising instance. Replacing or clearing the field rewires or
    ''' drops that link.
    ''' </summary>
    Private WithEvents evSchemaIOT As SchemaIOT

    Private WithEvents evWireless As formWireless
    Private WithEvents evMonitor As formSerialMonitor
    Private WithEvents evZone As formZone
    Private WithEvents evSmsService As formService
    Private nametab As String
    Private myinfo As myGlobal.myDB
    Private WithEvents evDB As formHandleDB
    ''' <summary>
    ''' RaiseEvent on any of these public events does nothing when no handler is attached, so
    ''' raising them needs no null check.
    ''' </summary>
    Public Event evIOMessage As evIOMessageEventHandler
    Public Event evSpontanee As evSpontaneeEventHandler
    Public Event evIOUpLoad As evIOUpLoadEventHandler
    Public Event evChangeComboSelect As evChangeComboSelectEventHandler
    Public Event evPippoPluto As evPippoPlutoEventHandler

    ''' <summary>
    ''' The DataReceived event of SerialPort fires on a secondary thread. Its handlers must marshal
    ''' through Invoke before touching controls, which is the separation that the WriteRequest event
    ''' above provides.
    ''' </summary>
    Private SerialPortLocal As System.IO.Ports.SerialPort
    Private myUsb As clsComUSB

    '/////////////////////////////////////////////////////////////////////////////////////
    ''inizializzazione voci aggiuntive per gestione output  OutputCount,  SetAllOutput,  MaskForAllOutput
    Public NumberOutput As Integer
    Public SetAllOutput As Boolean
    ''' <summary>
    ''' As a Byte, the mask spans 0–255, which is eight bit positions. For example, 0x05 sets bits 0
    ''' and 2.
    ''' </summary>
    Public MaskForAllOutput As Byte
    ''' <summary>
    ''' The connRemote, connLocal and UsbAvailable flags are independent Booleans. Nothing in the
    ''' declarations stops more than one from being True at once.
    ''' </summary>
    Private connRemote As Boolean
    Private connLocal As Boolean
    Private UsbAvailable As Boolean
    ''' <summary>
    ''' These byte arrays are Nothing until assigned, so their Length can only be read after
    ''' assignment.
    ''' </summary>
    Private connKOWN As Byte()
    Private connKREM As Byte()
    Private connIDENT As Byte()
    Private connCODE As Byte()

    ''' <summary>
    ''' Integer state fields that start at 0 when the form is built.
    ''' </summary>
    Private caseStatusIO As Integer
    Private nxtStatusIO As Integer
    Private subCaseIo As Integer
    ''' <summary>
    ''' The memoBuf buffer is Nothing until assigned.
    ''' </summary>
    Private memoBuf As Byte()
    Private TimeOut As Boolean
    ''' <summary>
    ''' A System.Timers.Timer raises Elapsed on a thread-pool thread unless SynchronizingObject is
    ''' set. Handlers that touch controls need Invoke. Several Elapsed events can also overlap if a
    ''' handler runs longer than the interval.
    ''' </summary>
    Private TimerTO As System.Timers.Timer
    Private TimerWait As System.Timers.Timer
    ''' <summary>
    ''' Public Boolean, so other code can poll it. It starts False.
    ''' </summary>
    Public ReadOK As Boolean
    Private caseStatusUpLoad As Integer
    Private nxtStatusUpLoad As Integer
    ''' <summary>
    ''' Integer counters for block length, address indices and retries. All start at 0.
    ''' </summary>
    Private lngBlockRom As Integer
    Private ixAddRom As Integer
    Private nxtAddRom As Integer
    Private upRetry As Integer
    ''' <summary>
    ''' TimerTOUpLoad runs on its own thread like the other System.Timers timers. TimeOutUpLoad and
    ''' UpLoadOn are plain Booleans with no locking, shared between that thread and the UI.
    ''' </summary>
    Private TimerTOUpLoad As System.Timers.Timer
    Private TimeOutUpLoad As Boolean
    Private UpLoadOn As Boolean
    Private myMix As clsMixFunction
    ''' <summary>
    ''' Public Nothing until assigned, so readers must test for Nothing before using Address or
    ''' Port.
    ''' </summary>
    Public memoLastIPEnd As System.Net.IPEndPoint
    Public memoLastID As Integer
    ''' <summary>
    ''' These timers also fire on thread-pool threads. SosClicked, savetext and timwaitinfo are
    ''' ordinary fields read across those threads without synchronization.
    ''' </summary>
    Private TimerBlink As System.Timers.Timer
    Private SosClicked As Boolean
    Private TimerWaitLearn As System.Timers.Timer
    Private savetext As String
    Private timwaitinfo As Integer
    Private TimerLife As System.Timers.Timer
    ''' <summary>
    ''' Remembered selection indices that start at 0. A 0 is indistinguishable from "first item
    ''' selected" until code stores a real index.
    ''' </summary>
    Private ixLastInputSelect As Integer
    Private ixLastOutputSelect As Integer

    ''' <summary>
    ''' Saved Top values start at 0. Restoring them before they are captured would move the controls
    ''' to the top edge.
    ''' </summary>
    Private savePanelSocketTop As Integer
    Private savePanel17Top As Integer
    Private saveTabControl1Top As Integer

    Private myClsSafeSet As clsSafeSet
    Private lockCheckBox As Boolean
    ''' <summary>
    ''' The myFw byte array is Nothing until loaded. SizeFileRead is kept as a separate Integer, so
    ''' the two can disagree if only one is updated.
    ''' </summary>
    Private myFw As Byte()
    Private SizeFileRead As Integer
    Private saveIndexUser As Integer
    ''' <summary>
    ''' CurrentTab and oldTab both start at 0, so before the first tab change they compare equal.
    ''' </summary>
    Private CurrentTab As Integer
    Private oldTab As Integer
    Private clickedtab As Boolean
    ''' <summary>
    ''' Shared, so one value is common to every formBase instance rather than held per form.
    ''' </summary>
    Public Shared DebugTARGET As String
    Private LockReceive As Boolean
    Private saveButtonSelect As System.Windows.Forms.Button


    ''' <summary>
    ''' The StatusOutCopy array is Nothing until assigned.
    ''' </summary>
    Private StatusOutCopy As Byte()


    Private Pan33Init As Integer

    ''' <summary>
    ''' The Const fixes the count at compile time. Allocating New Label(nLabelZone - 1) gives 64
    ''' elements, indices 0 to 63, because a VB array bound is the upper index. The color array is a
    ''' separate field whose length must be kept in step by the code that allocates it.
    ''' </summary>
    Public Const nLabelZone As Integer = 64
    Public lblZone_Array As Windows.Forms.Label()
    Public lblZoneColor_Array As Color()
    Public memo_ixLabel As Integer
    Public lblZC_Array As Windows.Forms.Label()

    ''' <summary>
    ''' chkAr is a two-dimensional array, so it needs two indices. It stays Nothing until allocated,
    ''' for example with New CheckBox(a, b). nLabelMix being 19 would give indices 0 to 18 in one
    ''' dimension if it were used with the same upper-bound pattern.
    ''' </summary>
    Public Const nLabelMix As Integer = 19
    Public chkAr As CheckBox(,)

    ''' <summary>
    ''' Output labels come in two parallel sets of 32 and 16. Each label array is paired with a
    ''' color array that must be allocated to a matching length.
    ''' </summary>
    Public Const nlblOut As Integer = 32
    Public lblOutput_Array As Windows.Forms.Label()
    Public lblOutputColor_Array As Color()
    Public Const nlblOutProg As Integer = 16
    Public lblOutputProg_Array As Windows.Forms.Label()
    Public lblOutputColorProg_Array As Color()
    Public memo_ixLabelOutput As Integer  ' usato in formWireless
    ''' <summary>
    ''' Public Boolean that starts False.
    ''' </summary>
    Public foundcmd As Boolean

    Private provaskip As Integer

    ''' <summary>
    ''' Nothing until assigned, so calling GetBytes or GetString before that throws
    ''' NullReferenceException.
    ''' </summary>
    Private en As System.Text.Encoding

    Private dynamicStatusString As String
    Private ChangeRequest As Boolean
    Private bcdstr As String
    ''' <summary>
    ''' UInt16 spans 0–65535. Under VB's default checked arithmetic, 65535 + 1 assigned here raises
    ''' OverflowException unless the value is masked or reduced first.
    ''' </summary>
    Private numchk As UInt16
    Private tmpst As String
    Private countsp As Integer

    ''' <summary>
    ''' The Time_UDP and IMEI_UDP arrays are Nothing until assigned.
    ''' </summary>
    Private Time_UDP As Byte()
    Private IMEI_UDP As Byte()
    Private Ask_SMS As Boolean

    ''' <summary>
    ''' Three Byte fields, each in 0–255, that start at 0.
    ''' </summary>
    Private TypeUpload As Byte
    Private TypeWriteUp As Byte
    Private TypeXUp As Byte

    Private ProvaRetryPkt As Boolean
    Private ProvaRetryPkt2 As Boolean

    '/////////////////////////////////////////////////////////////////////
    '//////////  BLOCCO PARAMETRI E DATABASE  /////////////////////////////////////

    Private StrId3() As clsMyTarget.obj
    ''' <summary>
    ''' The StrId3 and StrId3X arrays are both Nothing until allocated.
    ''' </summary>
    Private StrId3X() As clsMyTarget.obj
    Public defaultPar As MyParam  ' dopo fix di set default (7/4/2020) serve solo per init e non per reset. Ora serve solo per init.
    ''' <summary>
    ''' Four separate fields of the same type. Each is Nothing or default until assigned.
    ''' </summary>
    Public ParDOWN As MyParam
    Public ParUP As MyParam
    Public ParDB As MyParam
    Public tmpPAR As MyParam
    Private myEv As clsEventAndSpont
    Private tmpBufEv As clsEventAndSpont
    '/////////////////////////////////////////////////////////////////////
    '//////////  BLOCCO Cellulare   //////////////////////////////////////////////////

    Private myCell As clsCell
    '////////////////////////////////////////////////////////////////////////////////////
    '// fine definizioni globali
    '////////////////////////////////////////////////////////////////////////////////////

    Private connected As Boolean
    ''' <summary>
    ''' Public, so callers can poll readDone. writeDone is private and can only be read inside the
    ''' class.
    ''' </summary>
    Public readDone As Boolean
    Private writeDone As Boolean
    ''' <summary>
    ''' Saved Top and Left coordinates for four positions. All start at 0.
    ''' </summary>
    Private savetop1 As Integer
    Private savetop2 As Integer
    Private savetop3 As Integer
    Private savetop4 As Integer
    Private saveleft1 As Integer
    Private saveleft2 As Integer
    Private saveleft3 As Integer
    Private saveleft4 As Integer

    Private CentraleDiAllarme As Boolean
    ''' <summary>
    ''' A ManagementEventWatcher delivers nothing until Start is called. Its EventArrived fires on a
    ''' non-UI thread, and it keeps running until Stop is called. WatcherOn is a plain flag that
    ''' must be kept in step with those calls.
    ''' </summary>
    Private Watcher_DeviceChangeEvent As ManagementEventWatcher
    Private WatcherOn As Boolean
    Private firstCheckUsb As Boolean
    Private SearchOn As Boolean
    ''' <summary>
    ''' A Windows hardware ID in USB\VID_&amp;PID_ form. Because it is a Const, matching a different
    ''' device requires a rebuild.
    ''' </summary>
    Private Const HWID As String = "USB\VID_0483&PID_5740"   ' per produzione

    Private myPort As String
    ''' <summary>
    ''' A Color structure defaults to Color.Empty, not to black, until it is assigned.
    ''' </summary>
    Private memocolor As System.Drawing.Color
    Private tipomicro As String
    Private strdeb As String
    Private gstrtarget As String
    Private cbSmsUserIndex As Integer
    Private cntFail As Integer
    Private ContaBlocchi As Integer

    Private searchPubblicIp As Boolean
    Public TypeAlert As Integer
    Public makeGsmTRANSPARENT As Boolean
    Public TextScan As String
    Public GSMTRANSPARENTON As Boolean

    Public makeIoTTransparent As Boolean
    Public TextIoT As String
    Public IoTTRANSPARENTON As Boolean

    Public WaitATCOMMAND As Boolean

    Public READONEBLOCK As Boolean

    ''' <summary>
    ''' Five independent Booleans that all start False.
    ''' </summary>
    Private rdb1 As Boolean
    Private rdb2 As Boolean
    Private rdb3 As Boolean
    Private rdb4 As Boolean
    Private rdb5 As Boolean

    Private saveWcol3 As Integer
    ''' <summary>
    ''' GlobNoEspansione starts False. The ich counter starts at 0.
    ''' </summary>
    Private GlobNoEspansione As Boolean
    Private ich As Integer ' scorre per canali
    ''' <summary>
    ''' selRow and selCol start at 0, which is also a valid grid cell address, so a stored selection
    ''' cannot be told apart from no selection by value alone.
    ''' </summary>
    Private selRow As Integer
    Private selCol As Integer
    ''' <summary>
    ''' The myStrct and myStrOut arrays are Nothing until allocated.
    ''' </summary>
    Private myStrct() As dgwIn
    Private myStrOut() As strOut
    Private ixncol As Integer

    ''' <summary>
    ''' IdCliente is Nothing and sequenza is 0 at form creation.
    ''' </summary>
    Private IdCliente As String
    Private sequenza As Integer

    Private myrq As SollaVo.mySigfox
    ''' <summary>
    ''' DEREG starts False. The icch counter starts at 0.
    ''' </summary>
    Private DEREG As Boolean

    Private icch As Integer

    ''' <summary>
    ''' Two independent flags. Nothing in the declarations prevents both, or neither, from being
    ''' True.
    ''' </summary>
    Private Tipo2G As Boolean
    Private Tipo4G As Boolean
End Class
