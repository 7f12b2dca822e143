' Drives the SMS side of the service window. It shows modem traffic and connection parameters, and
' builds a "solicit" or "reset" command text from the service password, device ident, public IP
' and port. It then hands that text to the modem handling through shared globals and the evIOModem
' event. The helpers at the top move text updates onto the UI thread, so other threads can write
' to the monitor box and the status label. The expected order is to fill in or search for the
' parameters, press a build button to compose txtSmsSolicitor, and then press send, which first
' re-checks the modem state through CheckCondition.
Imports System.IO.Ports
Imports System.Management
Partial Public Class formService
    Inherits System.Windows.Forms.Form

#Region "Variabili"

#End Region

    ''' <summary>
    ''' Appends to txtModem from any thread. Off the UI thread it re-invokes itself through the
    ''' txtMon delegate, and Invoke blocks until the UI thread has done the append. On the UI thread
    ''' it appends the text, with a CRLF if asked, and scrolls so the newest text stays visible.
    ''' </summary>
    Private Sub WriteToMonitor(ByRef msg As String, ByVal addcrlf As Boolean)
        If Me.txtModem.InvokeRequired Then
            Dim x As New txtMon(AddressOf WriteToMonitor)
            Me.txtModem.Invoke(x, msg, addcrlf)
        Else
            If addcrlf Then
                Me.txtModem.AppendText(msg & vbCrLf)
            Else
                Me.txtModem.AppendText(msg)
            End If
            Me.txtModem.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Follows the same pattern as WriteToMonitor, but replaces the status label's text instead of
    ''' appending to it.
    ''' </summary>
    Private Sub WrWarn(ByVal msg As String)
        If Me.lblStatoModem.InvokeRequired Then
            Dim x As New WrLoc(AddressOf WrWarn)
            Me.lblStatoModem.Invoke(x, msg)
        Else
            Me.lblStatoModem.Text = msg
        End If
    End Sub
    ''' <summary>
    ''' Copies each non-empty argument into its text box through SetThreadSafeProperty. A Nothing or
    ''' empty argument keeps the box's current value, so a caller can update only some fields.
    ''' </summary>
    Public Sub parForDisplay(ByVal ip As String, ByVal port As String, ByVal ident As String, ByVal psw As String, ByVal teleph As String)
        If Not String.IsNullOrEmpty(ip) Then SetThreadSafeProperty(Me.txtPublicIP, Function() Me.txtPublicIP.Text, ip)
        If Not String.IsNullOrEmpty(port) Then SetThreadSafeProperty(Me.txtMyPort, Function() Me.txtMyPort.Text, port)
        If Not String.IsNullOrEmpty(ident) Then SetThreadSafeProperty(Me.txtMyIdent, Function() Me.txtMyIdent.Text, ident)
        If Not String.IsNullOrEmpty(psw) Then SetThreadSafeProperty(Me.txtMyPassword, Function() Me.txtMyPassword.Text, psw)
        If Not String.IsNullOrEmpty(teleph) Then SetThreadSafeProperty(Me.txtPerPhone, Function() Me.txtPerPhone.Text, teleph)
    End Sub
    ''' <summary>
    ''' An empty or Nothing msg changes nothing, because Len returns 0 for Nothing. With add set,
    ''' the current text is read through InvokeGet and msg is joined on with no separator, so "AT"
    ''' plus "OK" gives "ATOK". Without add, msg replaces the whole box.
    ''' </summary>
    Public Sub DisplayTxtModem(ByVal msg As String, ByVal add As Boolean)
        Dim tmp As String
        If Len(msg) > 0 Then
            If add Then
                tmp = Me.txtModem.InvokeGet(Function(tb) tb.Text)
                tmp += msg
            Else
                tmp = msg
            End If
            SetThreadSafeProperty(Me.txtModem, Function() Me.txtModem.Text, tmp)
        End If
    End Sub
    Private Sub btnSearchExternalIP_Click(sender As Object, e As EventArgs) Handles btnSearchExternalIP.Click
        txtModem.Text = vbCrLf & "RICERCA IP PUBBLICO IN CORSO" & vbCrLf & "...attendere..."
        Dim myIP = New RALRINIA.clsMixFunction
        ' The lookup runs inside the click handler, so the UI thread waits until it returns.
        Dim ExtenalIP = myIP.GetExternalIp()
        ' A Nothing result clears the IP box, since a text box shows Nothing as empty text. A
        ' failed search therefore also wipes an IP that was typed in before.
        txtPublicIP.Text = ExtenalIP
        If ExtenalIP IsNot Nothing Then
            txtModem.Text = vbCrLf & "IP PUBBLICO: " & ExtenalIP
        Else
            txtModem.Text = vbCrLf & "*** ATTENZIONE: RICERCA IP PUBBLICO NON RIUSCITA! ***"
        End If
    End Sub
#Region "Gestione Form"

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub formService_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        formBase.lbl_Warning.Text = ""
        RemHandler()
        ' evIOModem is Shared: a closed window must not go on taking its events
        RemoveHandler evIOModem, AddressOf IOModem
        ' Gives back the enabled state of the formBase panel that is kept in savegpbx1.
        formBase.Panel26.Enabled = savegpbx1
        ' Any error while closing the GSM port is swallowed, so the form still closes.
        Try
            SerialPortGsm.CloseComPort(SerialPortGsm.SelectedPort)
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Invio sms"
    ''' <summary>
    ''' Both the solicit and the reset buttons land here, and sender picks the command. Every check
    ''' runs before the decision, so all problems are listed in txtModem at once. Only the solicit
    ''' command needs a numeric port and an IP.
    ''' </summary>
    Private Sub btnSmsSollecito_Click(sender As Object, e As EventArgs) Handles btnSmsSollecito.Click, btnSmsReset.Click
        Dim allIsOk As Boolean = True
        Dim codePsw As String
        ' Cleared first, so a failed validation never leaves an earlier reset flag set for
        ' btnSendSms to act on.
        smsForReboot = False
        Me.txtSmsSolicitor.Text = ""
        Me.txtModem.Text = ""
        If Me.txtMyPassword.Text.Length <> 6 Then
            Me.txtModem.Text += vbCrLf & "*** ATTENZIONE: PASSWORD DI SERVICE NON VALIDA O MANCANTE! ***"
            allIsOk = False
        End If
        If Me.txtMyIdent.Text.Length <> 8 Then
            Me.txtModem.Text += vbCrLf & "*** ATTENZIONE: IDENT DI PERIFERICA NON VALIDO O MANCANTE! ***"
            allIsOk = False
        End If
        If Me.txtcode.Text = "" Or Me.txtcode.Text.Length > 6 Then
            Me.txtModem.Text += vbCrLf & "*** ATTENZIONE: CODICE DI PERIFERICA NON VALIDO O MANCANTE! ***"
            allIsOk = False
        End If
        ' The box is checked as it stands, before the newly encoded password is written into it
        ' below.
        If Me.txtCriptoPsw.Text <> "" AndAlso Me.txtCriptoPsw.Text.Length <> 6 Then
            Me.txtModem.Text += vbCrLf & "*** ATTENZIONE: PASSWORD PER SMS NON VALIDA! ***"
            allIsOk = False
        End If
        If sender Is btnSmsSollecito Then
            If Me.txtMyPort.Text = "" Or Not IsNumeric(Me.txtMyPort.Text) Then
                Me.txtModem.Text += vbCrLf & "*** ATTENZIONE: PORTA DI RICEZIONE NON VALIDA O MANCANTE! ***"
                allIsOk = False
            End If
            If Me.txtPublicIP.Text = "" Then
                Me.txtModem.Text += vbCrLf & "*** ATTENZIONE: INDIRIZZO IP MANCANTE! ***"
                allIsOk = False
            End If
        End If
        If allIsOk Then
            Me.txtModem.Text = ""
            Me.txtSmsSolicitor.Text = ""
            If (Not String.IsNullOrEmpty(Me.txtMyPassword.Text) And Not String.IsNullOrEmpty(Me.txtMyIdent.Text)) Then
                ' Ident and password are upper-cased in the boxes themselves before encoding. The
                ' encoding therefore sees upper-case input, and the user sees exactly what was
                ' used.
                Me.txtMyIdent.Text = Me.txtMyIdent.Text.ToUpper
                Me.txtMyPassword.Text = Me.txtMyPassword.Text.ToUpper
                codePsw = Encode(Me.txtMyPassword.Text, Me.txtMyIdent.Text)
                Me.txtCriptoPsw.Text = codePsw

                If sender Is btnSmsReset Then
                    Me.smsForReboot = True
                    Me.txtSmsSolicitor.Text = "PASS " & Me.txtCriptoPsw.Text & " REBOOT"
                Else
                    Me.txtSmsSolicitor.Text = "PASS " & Me.txtCriptoPsw.Text & " CALLIP " & Me.txtPublicIP.Text & ":" & Me.txtMyPort.Text
                End If
                ' When no feedback is wanted, " #" is added at the end of the command.
                If Not Me.chkFeedbackSollecito.Checked Then Me.txtSmsSolicitor.Text += " #"
                ' The ident and device code are also copied into formBase's fields.
                formBase.txtident.Text = txtMyIdent.Text
                formBase.txtCodice.Text = txtcode.Text

            Else
                Me.txtModem.Text = vbCrLf & "*** ATTENZIONE: PARAMETRI DI COSTRUZIONE SMS INCOMPLETI! ***"
            End If
        Else  'non sono presenti tutti i dati necessari per la costruzione della password

        End If

    End Sub

    ''' <summary>
    ''' Runs the checks in a fixed order and stops at the first failure, writing only that message.
    ''' Only the COM-port and registration failures re-enable btnInitModem. The phone number needs
    ''' at least 7 characters. The IP and port are required even when the prepared text is a reset
    ''' command.
    ''' </summary>
    Private Function CheckCondition() As Boolean
        'verifica condizioni per procedere al test
        If Not portModem Then
            Me.txtModem.Text = vbCrLf & "**** ATTENZIONE: NON C'E' NESSUNA COM APERTA PER COMUNICARE CON IL MODEM GSM! ***"
            btnInitModem.Enabled = True
            Return False
        Else
            If Not gRegistered Then
                Me.txtModem.Text = vbCrLf & "**** ATTENZIONE: MODEM GSM NON REGISTRATO: PROVARE UNA NUOVA INIZIALIZZAZIONE ***"
                btnInitModem.Enabled = True
                Return False
            Else
                If Me.txtPerPhone.Text = "" Or Me.txtPerPhone.Text.Length < 7 Then
                    Me.txtModem.Text = vbCrLf & "*** ATTENZIONE: ERRORE SUL NUMERO DI TELEFONO! ***"
                    Return False
                Else
                    If Me.txtPublicIP.Text = "" Or Me.txtMyPort.Text = "" Then
                        Me.txtModem.Text = vbCrLf & "*** ATTENZIONE: IMPOSTARE IP PUBBLICO E PORTA DEL SERVER LOCALE E " & vbCrLf & _
                                           "ATTIVARE IL SERVER PER POTER RICEVERE LA PERIFERICA ***"
                        Return False
                    Else
                        Return True
                    End If
                End If
            End If
        End If
    End Function
    Private Sub btnSendSms_Click(sender As Object, e As EventArgs) Handles btnSendSms.Click
        If CheckCondition() Then
            ' The shortest text built by the build buttons is a reset: "PASS " and " REBOOT" add
            ' up to 12 characters, plus the encoded password. Any built text therefore passes,
            ' while an emptied or shortened box is refused.
            If Me.txtSmsSolicitor.Text = "" Or Me.txtSmsSolicitor.Text.Length < 12 Then
                Me.txtModem.Text = vbCrLf & "*** ATTENZIONE: TESTO SMS NON VALIDO! ***"
            Else
                If Not String.IsNullOrEmpty(Me.txtPerPhone.Text) And Not String.IsNullOrEmpty(Me.txtSmsSolicitor.Text) Then
                    ' smsForReboot comes from the last successful build, so the wording follows
                    ' that command even if the text box was edited afterwards.
                    If Me.smsForReboot Then
                        Me.txtModem.Text = "Procedura  di trasmissione SMS di RESET in corso" & vbCrLf &
                                        "Attendere la conferma di inoltro avvenuto da parte del modem locale" & vbCrLf &
                                        "Dopo alcuni secondi, la periferica invia un SMS di riscontro e poi" & vbCrLf &
                                        "si riavvia e contatta la Centrale Operativa" & vbCrLf
                    Else
                        Me.txtModem.Text = "Procedura  di trasmissione SMS di SOLLECITO in corso" & vbCrLf &
                                       "Attendere la conferma di inoltro avvenuto da parte del modem locale" & vbCrLf &
                                       "Attendere l'eventuale sms di riscontro trasmesso dalla periferica" & vbCrLf &
                                       "Attendere la connessione via rete della periferica sollecitata" & vbCrLf
                    End If

                    ' Disabled before the request is raised, so further clicks cannot raise a
                    ' second request from this form.
                    Me.btnSendSms.Enabled = False
                    ' The target phone, the text and gCaseDriver are stored in shared globals
                    ' before evIOModem is raised. Handlers of the event then find the request
                    ' already in place, since the event carries only Nothing.
                    gCaseDriver = 580
                    gTelephoneForSms = Me.txtPerPhone.Text
                    gTextForSms = Me.txtSmsSolicitor.Text
                    RemHandler()
                    RaiseEvent evIOModem(Nothing)
                Else
                    'manca uno dei parametri informativi essenziali
                    Me.txtModem.Text = vbCrLf & "*** ATTENZIONE: ERRORE SUL NUMERO DI TELEFONO! ***"
                End If
            End If

        End If

    End Sub


#End Region

End Class
