' Groups the program's numeric codes into enumerations that hold no logic. Each member's value is
' fixed here, either written out or counted implicitly from zero.
Namespace myGlobal
    ''' <summary>
    ''' Values run from 0 to 16 with no gaps, so each state matches exactly one integer.
    ''' </summary>
    Public Enum stUp
        upNull = 0
        upSendU = 1
        upAckU = 2
        upSendBlk = 3
        upAckBlk = 4
        upSendX = 5
        upAckX = 6
        upSendMute = 7
        upWaitMute = 8
        upRemSendUU = 9
        upRemAckUU = 10
        upRemSendTO = 11
        upRemAckTO = 12
        upRemSendBlk = 13
        upRemAckBlk = 14
        upRemSendX = 15
        upRemAckX = 16
    End Enum

    ''' <summary>
    ''' Each member is a separate bit, so several conditions combine with Or and are tested with
    ''' And. For example, mkTamper Or mkJammer is 4 + 16 = 20.
    ''' </summary>
    Public Enum mkDiag
        mkRete = 1 << 0
        mkBatteria = 1 << 1
        mkTamper = 1 << 2
        mkGsmFault = 1 << 3
        mkJammer = 1 << 4
        mkLanCut = 1 << 5
        mkPanic = 1 << 6
        mkRegistered = 1 << 7
        mkReset = 1 << 8
    End Enum

    ''' <summary>
    ''' Numbering starts at 1, so the default value 0 matches no member.
    ''' </summary>
    Public Enum info
        DatiRicevuti = 1
        DatiTrasmessi = 2
        DatiNonTrasmessi = 3
        ConnessioneFallita = 4
        Service = 5
        InAttesa = 6
        NuovoClient = 7
        Open = 8
        Close = 9
        Errore = 10
        Notifica = 11
        Null = 12
        Connessi = 13
        NumeroClient = 14
        TimeOut1 = 15
        TimeOut2 = 16
        TimeOut3 = 17
        Fail = 18
    End Enum

    ''' <summary>
    ''' Members are counted implicitly from 0, so SaveParam is 0 and ReadEvent is 3. Reordering them
    ''' renumbers them.
    ''' </summary>
    Public Enum myDB
        SaveParam
        ReadParam
        SaveEvent
        ReadEvent
    End Enum

    ''' <summary>
    ''' The link a frame came from or goes to. webTcp and webUdp equal the WebProtocol codes 2 and 3.
    ''' </summary>
    Public Enum Vector
        none = 0
        usb = 1
        webTcp = 2
        webUdp = 3
        web = 4
        gsm = 5
    End Enum

    Public Enum ActionCOM
        Append
        Setting
        DiagWeb
        MonitorWrite
    End Enum

    Public Enum Status
        normal
        active
    End Enum

    Public Enum InfoPerif
        unknow
        Area
        Zona
        Diag
    End Enum

End Namespace
