Imports System.IO.Ports

Partial Public Class formBase
    Inherits System.Windows.Forms.Form

    ' La periferica conosce i comandi SMS estesi (da versione firmware, DisplayObject).
    Public FlagSmsEstesi As Boolean
    ' Numero (da 0) dell'utente o del dispositivo per WSin/WSex.
    Public globNumber As Byte
    ' 1 = apprendimento zona da formZone, 2 = telecomando utente da formBase.
    Public globDeviceLearnCancel As Byte
    Public globTxItem As Integer
    Public globTxix As Integer

    ''' <summary>
    ''' Crea gli oggetti che il form usa: parametri, eventi, canali USB/TCP/UDP, timer e tabelle.
    ''' Chiamata dal costruttore prima di InitializeComponent: i gestori del designer usano già ParUP.
    ''' </summary>
    Private Sub CreaOggetti()
        ParUP = New MyParam()
        ParDOWN = New MyParam()
        ' Tabelle di stato pronte per gli eventi spontanei giunti prima di una lettura di stato.
        ParDOWN.InitDynamicStruct()
        ParDB = New MyParam()
        defaultPar = New MyParam()
        myEv = New clsEventAndSpont()
        tmpBufEv = New clsEventAndSpont()
        myMix = New clsMixFunction()
        myUsb = New clsComUSB()
        SerialPortLocal = New SerialPort()
        MyServerDevice = New TcpCommServer(AddressOf UpdateDiag)
        myListenUDP = New clsUDPListener(AddressOf UpdateDiag)
        myrq = New SollaVo.mySigfox()
        ' Il monitor esiste da subito: Load si aggancia al suo SendToBase, UpdateDiag ne legge IsDisposed.
        evMonitor = New formSerialMonitor()

        ' I gestori Elapsed sono agganciati dal codice prima di avviare ciascun timer; TimerWait no.
        TimerTO = New System.Timers.Timer()
        TimerWait = New System.Timers.Timer()
        AddHandler TimerWait.Elapsed, AddressOf TimerWait_Elapsed
        TimerTOUpLoad = New System.Timers.Timer()
        TimerBlink = New System.Timers.Timer()
        TimerWaitLearn = New System.Timers.Timer()
        TimerLife = New System.Timers.Timer()

        StatusOutCopy = New Byte(nlblOut - 1) {}
        myStrct = New dgwIn(15) {}
        myStrOut = New strOut(15) {}
        IMEI_UDP = New Byte(7) {}
        Time_UDP = New Byte(7) {}
        connKREM = New Byte(3) {}

        ' Tabella dei target: 4G di default, come Tipo4G.
        Tipo4G = True
        Tipo2G = False
        StrId3 = New clsMyTarget.obj(clsMyTarget.maxTarget - 1) {}
        StrId3X = New clsMyTarget.obj(clsMyTarget.maxTarget - 1) {}
        Dim tmOb As New clsMyTarget
        tmOb.InitProgStruct4G(0, StrId3)
        tmOb.InitProgStruct4G(0, StrId3X)

        lblZone_Array = New Label(nLabelZone - 1) {}
        lblZoneColor_Array = New Color(nLabelZone - 1) {}
        lblZC_Array = New Label(nLabelZone - 1) {}
        chkAr = New CheckBox(nLabelZone - 1, nLabelMix - 1) {}
        lblOutput_Array = New Label(nlblOut - 1) {}
        lblOutputColor_Array = New Color(nlblOut - 1) {}
        lblOutputProg_Array = New Label(nlblOutProg - 1) {}
        lblOutputColorProg_Array = New Color(nlblOutProg - 1) {}
    End Sub

    ''' <summary>
    ''' Versione "4U"/"5U" con numero firmware (2 cifre dopo la famiglia) da 40 in su: nuovo micro.
    ''' </summary>
    Public Function CheckNuovoMicro(par As MyParam) As Boolean
        Dim vers As String = par.Versione
        If vers Is Nothing OrElse vers.Length < 4 Then Return False
        If InStr(1, vers, "4U") = 0 And InStr(1, vers, "5U") = 0 Then Return False
        Return Val(vers.Substring(2, 2)) >= 40
    End Function

    ''' <summary>
    ''' Nuovo modem: firma nelle note SIM800F, SIM800C o A7670 (come DisplayObject), o versione 5U.
    ''' </summary>
    Public Function CheckNuovoModem(par As MyParam) As Boolean
        If InStr(1, par.Versione, "5U") Then Return True
        Dim firma As String = par.NoteVarie(0).ToString & par.NoteVarie(1).ToString & par.NoteVarie(2).ToString & par.NoteVarie(3).ToString
        Return firma = "56484870" Or firma = "56484867" Or firma = "37363730"
    End Function

    ''' <summary>
    ''' Rifà le pagine della TabControl1 per la vista corrente (come SistemaTabIni) e la mostra;
    ''' all aggiunge la pagina DEBUG.
    ''' </summary>
    Private Sub SistemaTabDisplay(ByVal all As Boolean)
        If Me.InvokeRequired Then
            Dim d As New SistemaTabDelegate(AddressOf SistemaTabDisplay)
            Me.Invoke(d, New Object() {all})
        Else
            TabControl1.Visible = True
            If chkCentrale.Checked Then
                SetTabPage(3)
            ElseIf InStr(1, tipomicro, "A7670") Then
                SetTabPage(11)
            Else
                SetTabPage(1)
            End If
            If all AndAlso Not TabControl1.TabPages.Contains(TabPage4) Then TabControl1.TabPages.Add(TabPage4)
            TabControl1.BringToFront()
        End If
    End Sub

End Class
