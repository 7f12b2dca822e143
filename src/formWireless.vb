''' <summary>
''' Table of the 88 wireless slots. Like formZone it gets the parameters through parChanged and
''' asks formBase for the board commands through its events.
''' </summary>
Public Class formWireless
    Inherits System.Windows.Forms.Form

#Region "dichiarazione eventi in uscita  verso parent form"
    Public Event evClearCode As evClearCodeEventHandler
    Public Event evClearRolling As evClearRollingEventHandler
    Public Event evClearAllWireless As evClearAllWirelessEventHandler
    Public Event evReload As evReloadEventHandler
#End Region

    Public Delegate Sub evClearCodeEventHandler()
    Public Delegate Sub evClearRollingEventHandler()
    Public Delegate Sub evClearAllWirelessEventHandler()
    Public Delegate Sub evReloadEventHandler()
    Public Delegate Sub dParChanged(ByVal myPar As MyParam)

    Const MAXWIRELESS As Integer = 88
    ' Slots 0 to 31 hold the users' remotes: formBase deletes the remote of user n with
    ' IDWireless(n - 1). The other 56 slots serve zones 1 to 56.
    Const MAXTELECOM As Integer = 32

    Dim locPAR As New MyParam

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    '#######################################################################################################################
    Public Sub parChanged(ByVal myPar As RALRINIA.MyParam)
        ' Called from a worker thread, this runs itself again on the UI thread.
        If Me.InvokeRequired Then
            Me.Invoke(New dParChanged(AddressOf parChanged), New Object() {myPar})
            Exit Sub
        End If
        locPAR = CType(myPar.Clone, MyParam)
        dgvWireless.Rows.Clear()
        With locPAR
            For i As Integer = 0 To MAXWIRELESS - 1
                dgvWireless.Rows.Add((i + 1).ToString, ServedBy(i), DeviceType(.WirelessType(i)), DeviceModel(.WirelessModel(i)),
                                     .IDWireless(i).ToString("X8"), .WirelessLink(i).b1.ToString, .WirelessLink(i).b2.ToString,
                                     .WirelessLink(i).b3.ToString, .WirelessLink(i).b4.ToString, .WirelessLink(i).b5.ToString)
            Next
        End With
        ' No row stays selected, so a deletion needs the user's own choice.
        dgvWireless.ClearSelection()
    End Sub

    Private Function ServedBy(ByVal ix As Integer) As String
        If ix < MAXTELECOM Then
            Return "Utente " & (ix + 1).ToString
        End If
        Return "Zona " & (ix - MAXTELECOM + 1).ToString
    End Function

    Private Function DeviceType(ByVal wType As Byte) As String
        Select Case wType
            Case locPAR.typeNothing
                Return "-"
            Case locPAR.typeSensor
                Return "Sensore"
            Case locPAR.typeTelecom
                Return "Telecomando"
            Case Else
                Return wType.ToString
        End Select
    End Function

    Private Function DeviceModel(ByVal wModel As Byte) As String
        Select Case wModel
            Case 0
                Return "-"
            Case locPAR.CU400
                Return "CU400"
            Case locPAR.CM400
                Return "CM400"
            Case locPAR.IF400
                Return "IF400"
            Case locPAR.TC5
                Return "TC5"
            Case locPAR.SensSilentron
                Return "Sensore SILENTRON"
            Case locPAR.ContactSilentron
                Return "Contatto SILENTRON"
            Case Else
                Return wModel.ToString
        End Select
    End Function

    '#######################################################################################################################
    ''' <summary>
    ''' formBase sends the ID of slot globNumber (WSex), so the slot is set before the event, as
    ''' formZone does before evStartLearning.
    ''' </summary>
    Private Sub btnClearCode_Click(sender As Object, e As EventArgs) Handles btnClearCode.Click
        Dim ix As Integer = -1
        If dgvWireless.SelectedRows.Count > 0 Then ix = dgvWireless.SelectedRows(0).Index
        ' An empty slot counts as no choice.
        If ix < 0 OrElse (locPAR.WirelessType(ix) = locPAR.typeNothing AndAlso locPAR.IDWireless(ix) = 0) Then
            MsgBox("Selezionare nella tabella il dispositivo wireless da cancellare.", MsgBoxStyle.OkOnly, "Attenzione")
            Exit Sub
        End If
        If MsgBox("Cancellare il dispositivo wireless N° " & (ix + 1).ToString & " (" & ServedBy(ix) & ", ID " & locPAR.IDWireless(ix).ToString("X8") & ")?", MsgBoxStyle.YesNo, "Attenzione") <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        formBase.globNumber = CByte(ix)
        ' 2 marks a remote, as formBase's user remotes; 1 a zone device, as formZone.
        If locPAR.WirelessType(ix) = locPAR.typeTelecom Then
            formBase.globDeviceLearnCancel = 2
        Else
            formBase.globDeviceLearnCancel = 1
        End If
        formBase.globTxItem = 1
        formBase.globTxix = 0
        RaiseEvent evClearCode()
    End Sub

    Private Sub btnClearRolling_Click(sender As Object, e As EventArgs) Handles btnClearRolling.Click
        If MsgBox("Cancellare i rolling code di tutti i dispositivi wireless?", MsgBoxStyle.YesNo, "Attenzione") = MsgBoxResult.Yes Then
            RaiseEvent evClearRolling()
        End If
    End Sub

    Private Sub btnClearAll_Click(sender As Object, e As EventArgs) Handles btnClearAll.Click
        If MsgBox("Cancellare tutti i dispositivi wireless?", MsgBoxStyle.YesNo, "Attenzione") = MsgBoxResult.Yes Then
            RaiseEvent evClearAllWireless()
        End If
    End Sub

    Private Sub btnReload_Click(sender As Object, e As EventArgs) Handles btnReload.Click
        RaiseEvent evReload()
    End Sub

    ''' <summary>
    ''' Close disposes the window; btnWireless then builds a new one (IsDisposed).
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
