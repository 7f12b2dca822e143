' Declares this Windows Forms window's controls, along with serial-port settings, two timers and
' text and number fields whose names refer to a modem and SMS, and sets up the controls through
' InitializeComponent when constructed. The Dispose override releases the designer's component
' container before the base form cleans up.
Imports System.Threading
Imports System.Timers

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class formService
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so handlers written with Handles clauses attach
    ''' automatically, and Friend lets other code in the same assembly reach it.
    ''' </summary>
    Friend WithEvents pcbModem As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbSmsPerseo As System.Windows.Forms.RadioButton
    Friend WithEvents rbSmsDunia As System.Windows.Forms.RadioButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblStatoModem As System.Windows.Forms.Label
    Friend WithEvents gbDunia As System.Windows.Forms.GroupBox
    Friend WithEvents gbUlisse As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblNota As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents txtcode As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label

    Private myDebug As Boolean = True

    Private CommandString As String = ""

    Private SerialPortGsm As clsComPort

    ''' <summary>
    ''' Created by a field initializer, so a formPortSetting instance already exists when the
    ''' constructor body starts; WithEvents lets Handles clauses receive its events.
    ''' </summary>
    Private WithEvents evMyComSetting As New formPortSetting

    ''' <summary>
    ''' Starting port values: 19200 bit/s, no handshake and an empty port name.
    ''' </summary>
    Private saveModemBitRate As Integer = 19200
    Private saveModemPortOpen As Boolean
    Private saveModemdHandshake As IO.Ports.Handshake = IO.Ports.Handshake.None
    Private saveModemPortName As String = ""
    Private saveOldModemPort As String = ""

    Private savedStartupGsm As Boolean

    ''' <summary>
    ''' System.Timers.Timer raises Elapsed on a thread-pool thread unless its SynchronizingObject is
    ''' set.
    ''' </summary>
    Private TimModemTO As New System.Timers.Timer
    Private TimWaitMsg As New System.Timers.Timer

    Private smsForReboot As Boolean = False
    Private savegpbx1 As Boolean

    Private PerGiacone As Boolean = False
    Private portModem As Boolean = False

    Private gRegistered As Boolean
    Private gDataModemConnect As Boolean
    Private gMsgDaModem As String
    Private gToLong As Boolean = False
    ''' <summary>
    ''' The two flags start with opposite values: gToShort True, gToLong False.
    ''' </summary>
    Private gToShort As Boolean = True
    Private gToSessioneModem As Integer
    Private gRetryModem As Integer
    Private gCaseDriver As Integer
    Private gNextCase As Integer
    Private gOriginalStatus As Integer

    Private gGprs As Boolean

    Private gTelephoneForSms As String

    Private gTelephoneSourceSms As String
    Private gNumeroSms As Integer

    Private gDataSms As String
    Private gOrarioSms As String
    Private gTestoSmsRx As String

    Private gTextForSms As String

    ''' <summary>
    ''' VB runs the field initializers above before this body, so the timers and evMyComSetting
    ''' exist before InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base form is disposed even if disposing the components
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' skipped, and components stays Nothing if the designer never created it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
