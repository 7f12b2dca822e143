Imports System.Net.Sockets
Imports System.Threading
Imports System.ComponentModel
Imports RALRINIA.clsZone


Partial Public Class formZone
    Inherits System.Windows.Forms.Form

    Dim MaxZone As Integer = 56
    Dim MaxLabelRaw As Integer = 8
    ''' <summary>
    ''' Reset to 9 by parChanged, then raised by 8 for each of TypeDeviceOn485(8..10) equal to 5;
    ''' with two such devices it becomes 25.
    ''' </summary>
    Dim StartWire As Integer = 9
    ''' <summary>
    ''' A VB bound of 56 gives 57 elements, indices 0 to 56; the other (56) arrays below match this.
    ''' </summary>
    Public gb_Array(56) As GroupBox 'Array of Group box
    Public lblZname_Array(56) As Label    'Array of zone labell
    Public lblZcolor_Array(56) As Color    'Array of zone labell color
    Public lblAname_Array(56) As Label    'Array of (A) labell
    Public lblBname_Array(56) As Label    'Array of (B) labell
    Public lblCname_Array(56) As Label    'Array of (C) labell
    Public lbl24name_array(56) As Label    'Array of 24h labell
    Public lblSOSname_array(56) As Label  'Array of SOS zone labell

    Public lblAcolor_Array(56) As Color    'Array of (A) labell color
    Public lblBcolor_Array(56) As Color    'Array of (B) labell color
    Public lblCcolor_Array(56) As Color    'Array of (C) labell color
    Public lbl24Color_Array(56) As Color    'Array of 24h labell color
    Public lblSOSColor_Array(56) As Color 'Array of SOS labell color

    Public comboInput_Array(56) As ComboBox 'Array of comboInput
    ''' <summary>
    ''' Bound 63 gives 64 elements, indices 0 to 63.
    ''' </summary>
    Public lblZC_Array(63) As Label   'Zone and Area label
    Dim oldgb_select As Object = New GroupBox

    Dim txtChanged As Boolean = False
    ''' <summary>
    ''' Working copy that the combo handlers and btnConferma edit; parChanged replaces it with a
    ''' clone of each new parameter set.
    ''' </summary>
    Dim locPAR As New MyParam
    Dim parOriginal As New MyParam
    Dim ParAvailable As Boolean = False
    Dim TimerWait As New Timers.Timer
    ''' <summary>
    ''' Checked and overwritten under SyncLock Me in parChanged; a value above 0 is forced to 254.
    ''' </summary>
    Dim timWaitInfo As Integer = 0
    Private lockCheckBox As Boolean = False
    Dim saveText As String = ""
    Private WithEvents evCODICI As New formCODICI


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        myClsSafeSet = New clsSafeSet(Me)

        ' The base label colours are captured here before the lines below repaint those labels
        ' with the null colour; swapping the order would make every captured colour the null
        ' colour.
        nullZoneColor = Me.lblBaseA.BackColor
        ZoneOnColor = Me.lblBaseB.BackColor
        nullAreaColor = Me.lblBaseA.BackColor
        AreaOrColor = Me.lblBaseB.BackColor
        AreaAndColor = Me.lblBaseC.BackColor
        Area24OnColor = Me.lblBaseB.BackColor
        AreaSOSOnColor = Me.lblBaseB.BackColor

        lblBaseZOff.BackColor = nullZoneColor
        lblBaseA.BackColor = nullAreaColor
        lblBaseB.BackColor = nullAreaColor
        lblBaseC.BackColor = nullAreaColor
        lblBase24hOff.BackColor = nullAreaColor
        lblBaseSOSOff.BackColor = nullAreaColor
        ' Drops the GroupBox created by the field initialiser, so no group starts selected.
        oldgb_select = Nothing
        ' Setting SelectedIndex raises the SelectedIndexChanged handlers below, which read
        ' txtSensorNumber and write into locPAR.
        cbxMode.SelectedIndex = 0
        cbxFunction.SelectedIndex = 0
    End Sub
    '#######################################################################################################################
    '######################################   SAFE Call     to Control for invoke #########################################
    '#######################################################################################################################

    Private Function fdRdTxtProp(ByVal txtobj As TextBox) As String
        ' Called from another thread, the method re-enters itself through Invoke; that second call
        ' runs on the UI thread and returns Text from the Else branch.
        If txtobj.InvokeRequired Then
            Dim Tx As New dRdTxtProp(AddressOf fdRdTxtProp)
            Return txtobj.Invoke(Tx, New Object() {txtobj}).ToString
        Else
            Return txtobj.Text
        End If
    End Function

    Private Function fdRdIxCb(ByVal myobj As ComboBox) As Integer
        If myobj.InvokeRequired Then
            Dim Tx As New Func(Of ComboBox, Integer)(AddressOf fdRdIxCb)
            ' Invoke returns Object, so CInt turns the boxed SelectedIndex back into an Integer.
            Return CInt(myobj.Invoke(Tx, New Object() {myobj}))
        Else
            Return myobj.SelectedIndex
        End If
    End Function
    Private Sub SetIndexcbxFunction(ByVal ix As Integer)
        If cbxFunction.InvokeRequired Then
            Dim d As New setMyIndex(AddressOf SetIndexcbxFunction)
            ' Me.Invoke runs on the form's thread, which also owns cbxFunction, so the re-entered
            ' call takes the Else branch.
            Me.Invoke(d, New Object() {ix})
        Else
            cbxFunction.SelectedIndex = ix
        End If
    End Sub
    Private Sub SetIndexcbxMode(ByVal ix As Integer)
        If cbxMode.InvokeRequired Then
            Dim d As New setMyIndex(AddressOf SetIndexcbxMode)
            Me.Invoke(d, New Object() {ix})
        Else
            cbxMode.SelectedIndex = ix
        End If
    End Sub
    Private Sub CkhUnchkCB(ByVal ix As Integer, ByVal myval As Boolean)
        If myClbOption.InvokeRequired Then
            Dim d As New SetCbCheck(AddressOf CkhUnchkCB)
            Me.Invoke(d, New Object() {ix, myval})
        Else
            ' ix must be a valid item index of myClbOption.
            myClbOption.SetItemChecked(ix, myval)
        End If
    End Sub
    Private Sub fdChkChk(ByVal myControl As CheckBox, ByVal action As Boolean)
        If myControl.InvokeRequired Then
            Dim d As New dChkChk(AddressOf fdChkChk)
            myControl.Invoke(d, New Object() {myControl, action})
        Else
            myControl.Checked = action
        End If
    End Sub
    '#######################################################################################################################
    '################################   Section for Timer Control for Wait answer( info )  #################################
    '#######################################################################################################################
    Private Sub cbxMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxMode.SelectedIndexChanged
        ' The text box holds a 1-based zone number and the arrays are 0-based, so zone 3 uses
        ' index 2; CInt throws if the text is not numeric.
        Dim ixZone As Integer = CInt(txtSensorNumber.Text)
        Dim ixMode As Integer = cbxMode.SelectedIndex

        Select Case ixMode
            ' Index 5 is compared against locPAR.Wireless. If the zone already holds Wireless, no
            ' warning appears and nothing is written.
            Case 5
                If locPAR.InputMode(ixZone - 1) <> locPAR.Wireless Then
                    MsgBox("La modalità <wireless> è normalmente impostata in modo automatico dalla scheda durante la procedura di apprendimento dei codici wireless." & vbCrLf & "Verificare che nella tabella sinottica dei dispositivi wireless esista un sensore assegnato a questa zona!", MsgBoxStyle.OkOnly, "Attenzione")
                    locPAR.InputMode(ixZone - 1) = ixMode
                End If
            Case Else
                ' Leaving Wireless shows a warning; in both branches the new index is stored.
                If locPAR.InputMode(ixZone - 1) = locPAR.Wireless Then
                    MsgBox("Questa zona era di tipo wireless!" & vbCrLf & "Controllare che nella tabella sinottica dei dispositivi wireless non ci siano più sensori wireless associati alla zona. Se ci sono devono essere cancellati!", MsgBoxStyle.OkOnly, "Attenzione")
                    locPAR.InputMode(ixZone - 1) = ixMode
                Else
                    locPAR.InputMode(ixZone - 1) = ixMode
                End If

        End Select

    End Sub

    Private Sub cbxFunction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxFunction.SelectedIndexChanged
        Dim ixZone As Integer = CInt(txtSensorNumber.Text)
        Dim ixFunction As Integer = cbxFunction.SelectedIndex

        ' The combo index is stored unchanged as the zone's function.
        locPAR.InputFunction(ixZone - 1) = ixFunction

    End Sub
    '#######################################################################################################################
    Private Function CaseZoneFunction(ByVal ix As Integer, ByVal st As Boolean) As UShort
        ' Maps combo index 0 to 8 onto one mask from locPAR; for example, 5 returns mkTrackInput,
        ' and any other index returns 0.
        Select Case ix
            Case 7
                Return locPAR.mkSupevision
            Case 5
                Return locPAR.mkTrackInput
            Case 6
                Return locPAR.mkTrackOutput
            Case 8
                Return locPAR.mkDinDOn
            Case 2
                Return locPAR.mkGoSirenInt
            Case 1
                Return locPAR.mkGoSirenExt
            Case 0
                Return locPAR.mkSetRelay
            Case 3
                Return locPAR.mkTxComparsa
            Case 4
                Return locPAR.mkTxRipristino
            Case Else
                Return 0
        End Select
    End Function
    '#######################################################################################################################
    '################################   Section for Update 355 ciphers presents in EEprom  #################################
    '#######################################################################################################################
    Public Sub parChanged(ByVal myPar As RALRINIA.MyParam)
        ParAvailable = True
        ' locPAR and parOriginal each receive their own Clone of myPar.
        locPAR = CType(myPar.Clone, MyParam)
        parOriginal = CType(myPar.Clone, MyParam)
        Dim i As Integer
        StartWire = 9
        ' Only device slots 8, 9 and 10 are examined; three slots of type 5 give 9 + 24 = 33.
        For i = 8 To 10
            If locPAR.TypeDeviceOn485(i) = 5 Then
                StartWire += 8
            End If
        Next
        ' Redraws the form from the fresh working copy before the wait is released.
        DisplayValue(locPAR)
        SyncLock Me
            ' Only a wait already in progress (above 0) is forced to 254.
            If timWaitInfo > 0 Then
                timWaitInfo = 254 'Forza uscita dal wait
            End If
        End SyncLock
    End Sub


    '#######################################################################################################################
    '#############################################   Button for confirmation  ##############################################
    '#######################################################################################################################
    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click

        ' Zone numbers 1 to 64 with pending text edits are written into locPAR at index zone minus
        ' 1 before the save steps below.
        Dim ixZone As Integer = CInt(txtSensorNumber.Text)

        'Salvataggio nella struttura dei parametri della presa corrente sullo schermo che è settato come
        'ultima selezione valida con doppio click.
        If ixZone > 0 And ixZone < 65 AndAlso txtChanged Then ConfirmTxtValue(ixZone - 1)

        Dim i As Integer
        ' Covers indices 0 to 55; any ContactId still 0 becomes 130, so ContactId(4) = 0 is saved
        ' as 130.
        For i = 0 To 55
            If locPAR.ContactId(i) = 0 Then locPAR.ContactId(i) = 130
        Next
        ' Runs after the defaults are filled, so no zero IDs remain when CheckDuplicati runs.
        CheckDuplicati()
        ' formBase.ParUP gets a clone, not locPAR itself, so further edits in this form go to a
        ' different object.
        formBase.ParUP = CType(locPAR.Clone, MyParam)
    End Sub


End Class
