' Declares, as part of the formBase form, only types and no executable code: delegate signatures,
' enums and small structures that the form's other parts use. Most delegates take a control plus a
' value to write or read, so a single signature can serve every control of that kind. The enums
' give fixed integer codes for error results, tab pages, dialog boxes, serial link type and grid
' columns.
Imports RALRINIA.myGlobal
Imports RALRINIA.clsCentrale
Imports RALRINIA.formDATABASE

Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Net
Imports System.Net.Sockets
Imports FTP_Utility


Imports System.Deployment

Imports RALRINIA.Resources
Imports System.Management

Partial Public Class formBase
    Inherits System.Windows.Forms.Form


    'Private Delegate Sub AddEvItem(ByVal Message As Boolean, ByVal displayOnly As Boolean, ByVal locproto As Integer)
    ''' <summary>
    ''' ByRef lets the called method replace the caller's string, not only read it.
    ''' </summary>
    Public Delegate Sub AddCellItem(ByRef Message As String)

    ''' <summary>
    ''' Shared strings inside a structure are read through the type name, with no instance needed.
    ''' They are Italian captions for how an output is activated, numbered 0 to 5.
    ''' </summary>
    Public Structure outuse
        Shared us0 As String = "Per Comandi di Attivazione Remoti"
        Shared us1 As String = "Attivata localmente ad Impianto Inserito"
        Shared us2 As String = "Attivata localmente In caso di Allarme"
        Shared us3 As String = "Attivata localmente se Area A Inserita"
        Shared us4 As String = "Attivata localmente se Area B Inserita"
        Shared us5 As String = "Attivata localmente se Area C Inserita"
    End Structure
    ''' <summary>
    ''' Codes 0 to 7 run in sequence. TIMEOUT is set apart at &amp;HDEAD (57005) so it cannot clash
    ''' with them or with codes added after REG_OTHER.
    ''' </summary>
    Public Enum IotErr As Integer
        OK = 0
        ARG_ERR = 1
        FILE_ERR = 2
        HTTP_ERR = 3
        EXCP_ERR = 4

        UNKNOW = 5
        GIA_REG = 6
        REG_OTHER = 7

        TIMEOUT = &HDEAD


    End Enum

#Region "DEFINIZIONI Routines per i Data Gtid View"

    ''' <summary>
    ''' Takes a grid, a column index and a Boolean for that column.
    ''' </summary>
    Private Delegate Sub MkColDgw(ByVal myobj As DataGridView, ByVal numcol As Integer, ByVal myvalue As Boolean)

    ''' <summary>
    ''' One input row of a grid. The UInt16 fields tOn, tOff and cidiot hold only 0 to 65535, so
    ''' negative values cannot be stored.
    ''' </summary>
    Public Structure dgwIn
        Dim NumInp As Integer
        Dim NumCentro As Integer
        Dim inOper As String
        Dim inImp As String
        Dim spont As Boolean
        Dim tOn As UInt16
        Dim tOff As UInt16
        Dim rIn As Boolean
        Dim rOut As Boolean
        Dim rele As Boolean
        Dim siren As Boolean
        Dim cidiot As UInt16
    End Structure
    Public Structure strOut
        Dim NumOut As Integer
        Dim Mode As String
        Dim Use As String
        Dim tImp As UInt16
    End Structure

    ''' <summary>
    ''' Values start at 0, so a member converted to Integer can serve directly as a DataGridView
    ''' column index from Num (0) to idcell (6).
    ''' </summary>
    Public Enum Crow
        Num = 0
        Oper = 1
        Campo = 2
        Rssi = 3
        mcc = 4
        mnc = 5
        idcell = 6
    End Enum


#End Region

    Public Delegate Sub dlblOn(ByVal myobj As Label, ByVal front As Boolean)

    Public Delegate Sub dRbRb(ByVal myControl As RadioButton, ByVal action As Boolean)

    Public Delegate Sub dGpBx(ByVal myControl As GroupBox, ByVal action As Boolean)

    Public Delegate Sub dChkChk(ByVal myControl As CheckBox, ByVal action As Boolean)
    Public Delegate Function dRdChk(ByVal myControl As CheckBox) As Boolean
    Public Delegate Function dRdTxtProp(ByVal txtobj As TextBox) As String

    Public Delegate Function clF(ByVal myControl As Form) As Boolean

    Public Delegate Function dRdIxCb(ByVal myobj As ComboBox) As Integer

    Public Delegate Sub dWTT(ByVal myControl As Label, ByVal TT As ToolTip, ByVal newtxt As String)
    Public Delegate Sub delWTT(ByVal myControl As TextBox, ByVal TT As ToolTip, ByVal newtxt As String)
    ''' <summary>
    ''' Typing the control as Object lets one delegate serve any control. ByRef lets the target hand
    ''' a new string back to the caller.
    ''' </summary>
    Public Delegate Sub dWrite(ByVal myControl As Object, ByRef myArg As String)

    ''' <summary>
    ''' There is one delegate per cell value type (Boolean, Integer and String), so each cell write
    ''' passes a typed value.
    ''' </summary>
    Private Delegate Sub dWrBoolOnDgv(ByVal myobj As DataGridView, ByVal irow As Integer, ByVal icol As Integer, ByVal myvalue As Boolean)
    Private Delegate Sub dWrIntOnDgv(ByVal myobj As DataGridView, ByVal irow As Integer, ByVal icol As Integer, ByVal myvalue As Integer)
    Private Delegate Sub dWrStrOnDgv(ByVal myobj As DataGridView, ByVal irow As Integer, ByVal icol As Integer, ByVal myvalue As String)

    ''' <summary>
    ''' These have the same parameter lists as dWrIntOnDgv and dWrStrOnDgv.
    ''' </summary>
    Private Delegate Sub dWriDgvO(ByVal myobj As DataGridView, ByVal irow As Integer, ByVal icol As Integer, ByVal myvalue As Integer)
    Private Delegate Sub dWrsDgvO(ByVal myobj As DataGridView, ByVal irow As Integer, ByVal icol As Integer, ByVal myvalue As String)


    ''' <summary>
    ''' Numbering starts at 1, so a default Integer 0 matches no member.
    ''' </summary>
    Public Enum myBox As Integer
        Apn = 1
        Teleph = 2
        InOut = 3
        Aree = 4
        Sms = 5
        Test = 6
        Service = 7
        Debug = 8
        Light = 9
        Uscite = 10
    End Enum
    Private Delegate Function TextDelegate(ByVal tb As TextBox) As String

    Public Delegate Sub WrLoc(msg As String)


    Public Delegate Sub dPictUsbOn(ByVal front As Boolean)


    ''' <summary>
    ''' The byte array is passed ByRef, so the handler can replace the caller's buffer with a new
    ''' array.
    ''' </summary>
    Public Delegate Sub memoOK(ByRef okbuf As Byte())
    Public Delegate Sub memoAt(ByRef atbuf As Byte())


    ''' <summary>
    ''' Each handler gets the raw buffer ByRef, an integer mgOffs, the remote IPEndPoint and a
    ''' connection number. evIOUpLoadEventHandler is the only one of the three without the Vector
    ''' source.
    ''' </summary>
    Public Delegate Sub evSpontaneeEventHandler(ByRef buf As Byte(), mgOffs As Integer, source As Vector, IPEndPoint As Net.IPEndPoint, connID As Int32)
    Public Delegate Sub evIOUpLoadEventHandler(ByRef buf As Byte(), mgOffs As Integer, IPEndPoint As Net.IPEndPoint, connID As Int32)
    Public Delegate Sub evIOMessageEventHandler(ByRef buf As Byte(), mgOffs As Integer, source As Vector, IPEndPoint As Net.IPEndPoint, connID As Int32)
    ''' <summary>
    ''' Friend limits this delegate to the same assembly, unlike the Public handlers above.
    ''' </summary>
    Friend Delegate Sub WriteRequestEventHandler(action As ActionCOM, ByRef msgToDisplay As Byte(), vector As Vector, info As info, msgdiag As String)

    Public Enum typeSerial As Integer
        locale = 0
        modem = 1
    End Enum

    ''' <summary>
    ''' Numbering starts at 1 and runs to COLLAUDO = 11.
    ''' </summary>
    Public Enum TabName As Integer
        GPRS_IP = 1
        RUBRICA = 2
        CENTRALE = 3
        INOUT = 4
        OUTPUT = 5
        LIGHT = 6
        SMSUTENTE = 7
        TEST = 8
        SERVICE = 9
        DEBUG = 10
        COLLAUDO = 11
    End Enum
    ''' <summary>
    ''' TuttiEdue (3) equals SoloInseritore (1) Or SoloIngressiVirtuali (2).
    ''' </summary>
    Public Enum alert As Integer
        NonServe = 0
        SoloInseritore = 1
        SoloIngressiVirtuali = 2
        TuttiEdue = 3
    End Enum

    Public Delegate Sub SwitchHomeDelegate()
    Public Delegate Sub AvanzateDelegate()
    'Public Delegate Sub Enab()
    Public Delegate Function DisplayDelegate(ByRef mypar As MyParam) As Boolean
    ''' <summary>
    ''' Passes the parameter object ByRef together with the newly selected index.
    ''' </summary>
    Public Delegate Sub evChangeComboSelectEventHandler(ByRef mypar As MyParam, ByVal ix As Integer)
    Public Delegate Sub evPippoPlutoEventHandler()


    Public Delegate Sub SistemaTabDelegate(ByVal all As Boolean)
    ''' <summary>
    ''' A Byte argument limits formato to 0 to 255.
    ''' </summary>
    Public Delegate Sub SetTabPageDelegate(ByVal formato As Byte)


End Class

' FINE
