''' <summary>
''' Holds configuration and status data for a unit with inputs, outputs, users, areas, wireless
''' slots and phone, network, SMS and voice settings, all as one serializable object. Many settings
''' are stored as packed integers or as per-index byte codes, and the mk and value fields beside
''' them are the bit masks or codes used to test and set them. Array sizes come from field
''' initializers, so each instance has fixed index ranges: 32 users, 64 inputs, 32 outputs and 88
''' wireless slots. TableStatus lists have no storage until InitDynamicStruct runs. Clone makes an
''' independent deep copy through binary serialization, which is why the class and its nested
''' structures carry Serializable.
''' </summary>
<Serializable>
Public Class MyParam
    Implements System.ICloneable

#Region "Commands"

    ''' <summary>
    ''' Wraps one Boolean array so TableStatus can hold eight separately allocated flag lists; tb is
    ''' Nothing until InitDynamicStruct allocates it, and Serializable lets Clone copy it.
    ''' </summary>
    <Serializable>
    Public Structure Table
        Public tb() As Boolean
    End Structure

    ''' <summary>
    ''' Each tb holds 64 entries (0 to 63) only after InitDynamicStruct has run, so reading a tb
    ''' before that call fails on a null array.
    ''' </summary>
    Public TableStatus(0 To 7) As Table    ' 0 : corrente, 1 alarm , 2, 3,4 i zone A b c, 5 panic, 6 basso livello batt, 7 low move

    Public numByteDynamic As Integer
    Public memoDynamic() As Byte

    Public StatusAreaA As Boolean
    Public StatusAreaB As Boolean
    Public StatusAreaC As Boolean
    Public OutputStatus(0 To 31) As Boolean

    Public DiagBatt As Boolean
    Public DiagAC As Boolean
    Public DiagTamper As Boolean
    Public DiagSos As Boolean

    Public InputId3Status(0 To 15) As Boolean


#End Region

#Region "StructParam"
    Public EnabledSirInt As Boolean
    Public EnabledSirExt As Boolean
    Public EnabledRelay As Boolean
    Public numByte As Integer
    Public memoPar() As Byte
    Public startCase As Integer = 0
    ''' <summary>
    ''' Must stay declared above the fTx arrays: field initializers run in declaration order, so its
    ''' value 7 sizes fTxSms, fTxFonia and fTxFax to indices 0 to 6; changing it later does not
    ''' resize them.
    ''' </summary>
    Public nTelServer As Integer = 7

    Public Property TelefoniCentrale() As String() = {"", "", "", "", "", "", ""}
    Public Property fTxDati() As Boolean() = New Boolean(0 To 6) {}
    ''' <summary>
    ''' The four mkTx values (1, 2, 4, 8) are distinct single bits, so SMS plus fax combine to 2 Or
    ''' 8 = 10.
    ''' </summary>
    Public mkTxDati = CInt(2 ^ 0)
    Public fTxSms() As Boolean = New Boolean(0 To (nTelServer - 1)) {}
    Public mkTxSms = CInt(2 ^ 1)
    Public fTxFonia() As Boolean = New Boolean(0 To (nTelServer - 1)) {}
    Public mkTxFonia = CInt(2 ^ 2)
    Public fTxFax() As Boolean = New Boolean(0 To (nTelServer - 1)) {}
    Public mkTxFax = CInt(2 ^ 3)

    Public Property CodicePeriferica() As UInt32 = 0

    ''' <summary>
    ''' CategoryAttribute groups this property under that tag in a property browser such as
    ''' PropertyGrid; it does not affect the stored value.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("ASTO")> Public Property timWaitResponce() As Byte = 18

    <System.ComponentModel.CategoryAttribute("RPTO")> Public Property timWaitRetry() As UInt16 = 70
    ''' <summary>
    ''' The array initializer runs per instance, so each object gets its own three-element array and
    ''' editing one does not change another.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("DTTO")> Public Property timMaxConnection() As UInt16() = {0, 300, 24}
    <System.ComponentModel.CategoryAttribute("SYNT")> Public Property timSurviveDevice() As UInt16() = {20, 60, 0, 0}
    Public Property NumeroRetryDial() As Byte = 2
    Public Property timIntervalDial() As Byte = 6
    Public Property timSurviveRing() As UInt16 = 0
    Public Property timSurviveWireless() As UInt32 = 120
    Public Property NumFaultSurvive() As Byte = 3
    Public Property NumCicliAutoEsclusione() As Byte = 32

    ''' <summary>
    ''' Sizes the per-user arrays below to indices 0 to 31; enabSmsCommand uses maxUsers itself as
    ''' its upper bound and so has 33 entries.
    ''' </summary>
    Public maxUsers = 32
    Public enabUserPanic(0 To maxUsers - 1) As Boolean
    ''' <summary>
    ''' User rights use bits 0-3 for panic actions and bits 8-12 for areas, master and SMS commands;
    ''' areas A and C plus master give 256 Or 1024 Or 2048 = 3328.
    ''' </summary>
    Public mkUserPanic = CInt(2 ^ 0)

    Public enabPanicRelay(0 To maxUsers - 1) As Boolean
    Public mkUserSetRelay = CInt(2 ^ 1)
    Public enabPanicExtSiren(0 To maxUsers - 1) As Boolean
    Public mkUserSetExtSiren = CInt(2 ^ 2)
    Public enabPanicIntSiren(0 To maxUsers - 1) As Boolean
    Public mkUserSetIntSiren = CInt(2 ^ 3)

    Public enabAreaA(0 To maxUsers - 1) As Boolean
    Public mkUserEnabAreaA = CInt(2 ^ 8)
    Public enabAreaB(0 To maxUsers - 1) As Boolean
    Public mkUserEnabAreaB = CInt(2 ^ 9)
    Public enabAreaC(0 To maxUsers - 1) As Boolean
    Public mkUserEnabAreaC = CInt(2 ^ 10)

    Public enabMaster(0 To maxUsers - 1) As Boolean
    Public mkUserMaster = CInt(2 ^ 11)

    Public enabSmsCommand(0 To maxUsers) As Boolean ' + 1 of the first level manager
    Public mkUserEnabSmsCommand = CInt(2 ^ 12)

    Public NameUsers(0 To maxUsers - 1) As String
    Public UsersPassword(0 To maxUsers - 1) As String

    Public Property FlagsNotify() As UInt32
    Public mkNotifReset = CInt(2 ^ 0)
    Public mkNotifAvaria = CInt(2 ^ 1)
    Public mkNotifInsDis = CInt(2 ^ 2)
    Public mkNotifBattSensScar = CInt(2 ^ 3)
    Public mkNotifMancanzaRete = CInt(2 ^ 4)
    Public mkNotifBattPerifScar = CInt(2 ^ 5)
    Public mkAcusticOut = CInt(2 ^ 6)
    Public mkAcusticIn = CInt(2 ^ 7)
    ''' <summary>
    ''' Two-bit field at bits 8-9 (&amp;H300 = 768): mask FlagsNotify with it and compare to
    ''' mkNormal (0), mkOff (256) or mkSlow (512); the value 768 matches none of the three.
    ''' </summary>
    Public mkModeSiren = &H3 << 8
    Public mkNormal = 0
    Public mkSlow = CInt(2 ^ 9)
    Public mkOff = CInt(2 ^ 8)
    ''' <summary>
    ''' mkNotifEsclusione (bit 10) and mkTamper (bit 11) sit just above the siren-mode field, so
    ''' changing the mode must clear only bits 8-9.
    ''' </summary>
    Public mkTamper = CInt(2 ^ 11)
    Public mkNotifEsclusione = CInt(2 ^ 10)
    Public mkSedici = CInt(2 ^ 12)
    Public mkImpiantoSuUno = CInt(2 ^ 13)
    Public mkPanicoSuDue = CInt(2 ^ 14)
    Public mkNOEspansione = CInt(2 ^ 27)
    Public mkCallOnlyFrom = CInt(2 ^ 28)
    Public mkNotifStopTx = CInt(2 ^ 29)
    Public mkEnableInsSpeed = CInt(2 ^ 30)
    ''' <summary>
    ''' Bit 31 is written as a hex literal because CInt(2 ^ 31) would overflow Integer; the literal
    ''' is an Integer with only the sign bit set.
    ''' </summary>
    Public mkSetStatusTest = &H80000000

    ''' <summary>
    ''' index :  0 IR1, 1 IR2, 2 DOOR1, 3 DOOR2, ...
    ''' </summary>
    Public timFiltraOn(0 To 63) As UInt16
    ''' <summary>
    ''' index :  0 IR1, 1 IR2, 2 DOOR1, 3 DOOR2, ...
    ''' </summary>
    Public timFiltraOff(0 To 63) As UInt16
    ''' <summary>
    ''' Costante associata alla marcla sensori
    ''' </summary>
    Public Property MarcaSensori() As Byte = 2
    ''' <summary>
    ''' Codes for MarcaSensori; its default of 2 equals Silentron.
    ''' </summary>
    Public Silentron = 2
    Public AMC = 1

    ''' <summary>
    ''' The value 300 gives the 5 minutes noted, so the unit is seconds.
    ''' </summary>
    Public Property timFiltraRete() As UInt16 = 300 '60 * 5 = 5 min
    ''' <summary>
    ''' Soglia batteria periferiche, al di sotto di questa soglia viene generato evento batteria periferiche scarica
    ''' </summary>
    Public Property sogliaBattSCarica() As Byte

    ''' <summary>
    ''' Soglia batteria periferiche in caso di batteria morta
    ''' </summary>
    Public Property sogliaBattMorta() As Byte

    ''' <summary>
    ''' Stati Uscite
    ''' </summary>
    Public TipoUscite(0 To 31) As Byte
    ''' <summary>
    ''' Per-output codes 0 to 4 for TipoUscite; timOutImpulse and outputFunction have the same 32
    ''' entries.
    ''' </summary>
    Public mkOutDisabled = 0
    Public mkOutNormalClosed = 1
    Public mkOutNormalOpen = 2
    Public mkOutImpOpen = 3
    Public mkOutImpCLosed = 4
    Public timOutImpulse(0 To 31) As Byte
    Public mapInputForId3(0 To 95) As Byte

    Public Property timOffGsm() As Byte

    Public Property Pin() As String
    Public Property AccessPoint() As String
    Public IpServer(0 To 1) As String
    Public PortServer(0 To 1) As String
    Public Property GprsEnabled() As Boolean
    Public Property maxSmsToServer() As Byte
    Public Property windowSmsToServer() As Byte
    Public Property TimeAndData() As String

    Public Property ID3mode() As Boolean

    <System.ComponentModel.CategoryAttribute("CNTO")> Public Property timQueue() As UInt16() = {0, 300, 24}
    Public Property outputFunction() As Byte() = New Byte(0 To 31) {}

    ''' <summary>
    ''' Codes 0 to 6 for each outputFunction entry.
    ''' </summary>
    Public mkRemote = 0
    Public mkForAreeABC = 1
    Public mkForAlarm = 2
    Public mkForAreaA = 3
    Public mkForAreaB = 4
    Public mkForAreaC = 5
    Public mkRelay = 6

    Public Property DutyCicleBatt() As Byte
    Public Property Versione() As String

    ''' <summary>
    ''' 16 bus slots, each holding mkNoDevice (0) or one of the codes 4, 5 or 6.
    ''' </summary>
    Public Property TypeDeviceOn485() As Byte() = New Byte(0 To 15) {}
    Public mkNoDevice = 0
    Public mkKeyboard = CInt(4)
    Public mkExpOutput = CInt(5)
    Public mkExpInput = CInt(6)

    Public Property Option485() As UInt16

    ''' <summary>
    ''' Bits 0-3 of Option485, one per keyboard.
    ''' </summary>
    Public mkNoAudioKeyb1 = CInt(2 ^ 0)
    Public mkNoAudioKeyb2 = CInt(2 ^ 1)
    Public mkNoAudioKeyb3 = CInt(2 ^ 2)
    Public mkNoAudioKeyb4 = CInt(2 ^ 3)

    Public Property CycleTestBatt() As Byte

    ' Note spare
    Public NoteVarie(0 To 3) As Byte

    Public Property timWaitConnected() As UInt16 = 220
    Public Property enableListen() As Boolean

    ''' <summary>
    ''' if ListenPriority = false è la porta di ascolto in caso di emergenza.
    ''' if ListenPriority = true è la porta di ascolto permanente.
    ''' </summary>
    Public Property ListenPriority() As Boolean
    Public Property ListenPort() As String() = {"", ""}
    Public Property retryCallGprs() As Byte = 2

    Public Property IpLANHost() As String
    Public Property IpLANDns() As String
    Public Property IpLANGateway() As String
    Public Property IpLANMask() As String
    Public Property SelectVector() As Byte
    ''' <summary>
    ''' Bits 0-4 of SelectVector; LAN with TCP is 1 Or 8 = 9.
    ''' </summary>
    Public mkUseLAN = CInt(2 ^ 0)
    Public mkAbilitaMODEM = CInt(2 ^ 1)
    Public mkResetModem = CInt(2 ^ 2)
    Public mkTCP = CInt(2 ^ 3)
    Public mkProtoPerseo = CInt(2 ^ 4)

    Public Property TxDiagnostiche() As Byte
    ''' <summary>
    ''' Bits 0-3 of TxDiagnostiche.
    ''' </summary>
    Public mkTxLinkDown = CInt(2 ^ 0)
    Public mkTxDeregistrato = CInt(2 ^ 1)
    Public mkTxJammDetect = CInt(2 ^ 2)
    Public mkTxRiserva = CInt(2 ^ 3)

    ''' <summary>
    ''' Radiofaro
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("TCBT")> Public Property RadioFaro() As UInt16() = New UInt16(0 To 2) {}

    ''' <summary>
    ''' InputMode
    ''' </summary>
    Public Property InputMode() As Byte() = New Byte(0 To 63) {}
    ''' <summary>
    ''' Codes 0 to 5 for each of the 64 InputMode entries.
    ''' </summary>
    Public Disabled = 0
    Public NormalClose = CInt(1)
    Public NormalOpen = CInt(2)
    Public Balanced = CInt(3)
    Public [Switch] = CInt(4)
    Public Wireless = CInt(5)
    ''' <summary>
    ''' Function Input
    ''' </summary>
    Public Property InputFunction() As Byte() = New Byte(0 To 63) {}
    ''' <summary>
    ''' Codes 0 to 4 for each InputFunction entry.
    ''' </summary>
    Public Classic = 0
    Public Hour24 = CInt(1)
    Public KeyToggle = CInt(2)
    Public KeyStatic = CInt(3)
    Public Panic = CInt(4)

    ''' <summary>
    ''' And ingressi a coppie per i contatti MAGNETICI
    ''' </summary>
    Public Property InputAnded() As Byte() = New Byte(0 To 63) {}

    ''' <summary>
    ''' cifra più significativa
    ''' </summary>
    Public Property InputFlags() As UInt16() = New UInt16(0 To 63) {}
    ''' <summary>
    ''' InputFlags uses bits 0-3 for input behaviour, 8-10 for actions and 14-15 for transmission;
    ''' bit 15 (32768) still fits UInt16. Supervision, external siren and mkTxComparsa give 1 Or 512
    ''' Or 16384 = 16897.
    ''' </summary>
    Public mkSupevision = CInt(2 ^ 0)
    ''' <summary>
    ''' mod 1
    ''' </summary>
    Public mkTrackInput = CInt(2 ^ 1)
    Public mkTrackOutput = CInt(2 ^ 2)
    Public mkDinDOn = CInt(2 ^ 3)

    Public mkGoSirenInt = CInt(2 ^ 8)
    Public mkGoSirenExt = CInt(2 ^ 9)
    Public mkSetRelay = CInt(2 ^ 10)
    ''' <summary>
    ''' inserisci
    ''' </summary>
    Public mkTxComparsa = CInt(2 ^ 14)
    ''' <summary>
    ''' disinserisci
    ''' </summary>
    Public mkTxRipristino = CInt(2 ^ 15)

#End Region

    Public maxSensor = 64
    ''' <summary>
    ''' 64 names, one per input, matching maxSensor, although maxSensor does not size this array.
    ''' </summary>
    Public Property ZoneName() As String() = {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                       "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                       "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                       "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""}

    ''' <summary>
    ''' SystemState
    ''' </summary>
    Public Property SystemState() As UInt32
    ''' <summary>
    ''' Bits 0-2 of SystemState.
    ''' </summary>
    Public mkAreaA = CInt(2 ^ 0)
    Public mkAreaB = CInt(2 ^ 1)
    Public mkAreaC = CInt(2 ^ 2)

    Public Property timEntry() As UInt32
    Public Property timExit() As UInt32

    Public Property maskAreaA() As Byte() = New Byte(0 To 63) {}
    Public Property maskAreaB() As Byte() = New Byte(0 To 63) {}
    Public Property maskAreaC() As Byte() = New Byte(0 To 63) {}
    ''' <summary>
    ''' Per-input codes 0, 1 or 2 for maskAreaA, maskAreaB and maskAreaC (64 entries each).
    ''' </summary>
    Public valNot = 0
    Public valInOr = CInt(1)
    Public valInAnd = CInt(2)

    ' Struttura per la gestione sirena
    Public Property timSirena() As Byte
    Public Property timPausa() As Byte
    Public Property Cicli() As Byte

    Public Property TamperMode() As Byte
    Public TamperFlag As UInt16
    Public Property Buzzer() As Byte
    Public Property Sirena() As Byte


#Region "Wireles config and sensors"

    ''' <summary>
    ''' The wireless arrays have 88 slots (0 to 87), while WirelessBattery and ContactId have 64, so
    ''' a wireless index above 63 has no battery or contact entry.
    ''' </summary>
    Public Property WirelessType() As Byte() = New Byte(0 To 87) {}
    ''' <summary>
    ''' Codes for WirelessType.
    ''' </summary>
    Public typeNothing = 0
    Public typeSensor = CInt(1)
    Public typeTelecom = CInt(2)


    Public Property WirelessModel() As Byte() = New Byte(0 To 87) {}
    ''' <summary>
    ''' Codes for WirelessModel: 1 to 4, plus &amp;HC0 (192) and &amp;HD0 (208).
    ''' </summary>
    Public CU400 = CInt(1)
    Public CM400 = CInt(2)
    Public IF400 = CInt(3)
    Public TC5 = CInt(4)
    Public SensSilentron = &HC0
    Public ContactSilentron = &HD0
    <Serializable>
    Public Structure wLnk
        Public b1 As Byte
        Public b2 As Byte
        Public b3 As Byte
        Public b4 As Byte
        Public b5 As Byte
    End Structure

    Public WirelessLink(0 To 87) As wLnk

    Public Property WirelessBattery() As Byte() = New Byte(0 To 63) {}
    Public Property ContactId() As UInt16() = New UInt16(0 To 63) {}

#End Region

    ''' <summary>
    ''' Eight phones, each paired with the flagUserSms word at the same index.
    ''' </summary>
    Public Property UserSmsPhone() As String() = {"", "", "", "", "", "", "", ""}
    Public Property flagUserSms() As UInt32() = New UInt32(0 To 7) {}
    ''' <summary>
    ''' Each Off mask is its event bit moved up by 16: mkSendAlarm is 1 and mkSendAlarmOff is 65536,
    ''' so both together give 65537. Credit and GSM status have no Off bit.
    ''' </summary>
    Public mkSendAlarm = CInt(2 ^ 0)
    Public mkSendAlarmOff = CInt(2 ^ 16)
    Public mkSendPanic = CInt(2 ^ 1)
    Public mkSendPanicOff = CInt(2 ^ 17)
    Public mkSendSystem = CInt(2 ^ 2)
    Public mkSendSystemOff = CInt(2 ^ 18)
    Public mkSendDiagnostic = CInt(2 ^ 3)
    Public mkSendDiagnosticOff = CInt(2 ^ 19)
    Public mkSendCredit = CInt(2 ^ 4)
    Public mkSendGsmStatus = CInt(2 ^ 5)
    Public Property MaxSmsUsers4H() As Byte
    Public Property MaxSmsUsers24H() As Byte
    Public Property MaxSmsUsers30G() As Byte
    Public Property CreditPhone() As String
    Public Property CreditText() As String
    Public Property CreditInterval() As Byte
    Public Property IDWireless() As UInteger() = New UInteger(0 To 87) {}

    Public Property FrequencySwitch() As Byte

    Public Property InstallPassword() As String
    Public Property InstallFlag() As UInt32


    Public Property UserVoicePhone() As String() = {"", ""}
    Public Property UserVoiceFlag() As UInt32

    Public Property NumRetryVoice() As Byte
    Public Property NumRepeatMsg() As Byte
    Public Property TextMsgVoice() As String

    Public Property UserNameRete() As String
    Public Property PasswordRete() As String

    Public Property TextUserMessage() As String() = {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                       "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                       "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                       "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""}
    Public Property splitUserMessage1() As String() = {"", "", "", "", "", "", "", "", "", "", "", "",
                                       "", "", "", "", "", "", "", "", "", "", "", ""}
    Public Property splitUserMessage2() As String() = {"", "", "", "", "", "", "", "", "", "", "", "",
                                       "", "", "", "", "", "", "", "", "", "", "", ""}
    Public Property orderRxTxSplit() As Integer = 0

    Public Property waitCMMd() As Byte = 70
    Public Property Code_ITid() As UInt16
    Public Property Enable_ITen() As UInt16
    Public Property Msg_ITmd() As UInt16
    Public Property Mask_ITmz() As UInt16
    Public Property count_ITcz() As UInt16

    ''' <summary>
    ''' Serializes the whole object graph into a MemoryStream and reads it back, so every array and
    ''' nested structure in the result is a new instance. The Seek back to 0 is needed because
    ''' Serialize leaves the position at the end, where Deserialize would find no data. Any field
    ''' added later must be serializable or Serialize throws. The result is Object, so callers must
    ''' cast it to MyParam.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Dim memoryStream1 As New System.IO.MemoryStream()
        Dim binaryFormatter1 As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        binaryFormatter1.Serialize(memoryStream1, Me)
        memoryStream1.Seek(0, System.IO.SeekOrigin.Begin)
        Return binaryFormatter1.Deserialize(memoryStream1)
    End Function
    ''' <summary>
    ''' Allocates all eight TableStatus lists with 64 False entries each (indices 0 to 63); calling
    ''' it again replaces every list and discards earlier flags.
    ''' </summary>
    Public Sub InitDynamicStruct()
        Dim i, j As Integer
        For i = 0 To 7
            ReDim TableStatus(i).tb(0 To 63)
            For j = 0 To 63
                TableStatus(i).tb(j) = False
            Next
        Next

    End Sub
    ''' <summary>
    ''' Dim at class level makes this field private; Clone still carries it over like the public
    ''' fields.
    ''' </summary>
    Dim Aggiunta(0 To 3) As String

End Class
