' Drives a GSM modem over a serial port as a state machine keyed by gCaseDriver: InitGsm walks it
' through a fixed chain of AT setup commands and a network-registration check, and IoModemGsm then
' handles incoming SMS, reading and deleting stored messages, and sending SMS. Each step writes a
' command, parks the machine in a waiting state, and advances when the reply buffer gMsgDaModem,
' the short-wait flag gToShort or the long-timeout flag gToLong allows it. Many steps raise
' evIOModem at once to run the next state instead of waiting for new input. The two timer handlers
' only set those flags and raise the same event, while RiarmaTimeOut and RemHandler attach, detach
' and clear them between steps. Init steps store their own number in gOriginalStatus and their
' target in gNextCase so the shared wait state 255 can either advance or retry.
Partial Public Class formService
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WrLoc, evIOModemEventHandler and txtMon are delegate shapes for message callbacks; the ByRef
    ''' msg in the last two lets a handler replace the caller's string.
    ''' </summary>
    Public Delegate Sub WrLoc(msg As String)
    Public Delegate Sub evIOModemEventHandler(ByRef msg As String)
    Public Delegate Sub txtMon(ByRef msg As String, addcrlf As Boolean)

#Region "GESTIONE TIMEOUT"
    ''' <summary>
    ''' Reports True when the reply buffer is non-empty and contains ERROR in any letter case; an
    ''' empty buffer short-circuits to False.
    ''' </summary>
    Public Function CheckRxError() As Boolean
        If Len(gMsgDaModem) > 0 Then
            If InStr(1, gMsgDaModem, "ERROR", vbTextCompare) > 0 Then
                Return True
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' Consumes one attempt from gRetryModem: with 2 left it returns True and leaves 1, with 0 it
    ''' returns False and leaves 0, so callers read False as retries exhausted.
    ''' </summary>
    Public Function CheckRetry() As Boolean
        If gRetryModem > 0 Then
            gRetryModem -= 1
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Long-timeout handler: it unhooks itself, so it runs at most once per subscription, then
    ''' flags gToLong and raises evIOModem with Nothing so the current state can react to the
    ''' timeout.
    ''' </summary>
    Private Sub TimModemTO_Elapsed(sender As Object, e As System.Timers.ElapsedEventArgs)
        RemoveHandler TimModemTO.Elapsed, AddressOf TimModemTO_Elapsed
        gToLong = True
        RaiseEvent evIOModem(Nothing)
    End Sub

    ''' <summary>
    ''' Short-wait handler with the same one-shot pattern; gToShort is what lets each init send step
    ''' past its guard and lets state 255 fall back to a retry.
    ''' </summary>
    Private Sub TimWaitMsg_Elapsed(sender As Object, e As System.Timers.ElapsedEventArgs)
        RemoveHandler TimWaitMsg.Elapsed, AddressOf TimWaitMsg_Elapsed
        gToShort = True
        RaiseEvent evIOModem(Nothing)
    End Sub
    ''' <summary>
    ''' Ends a conversation: detaches both Elapsed handlers so a late tick cannot set flags for a
    ''' later step, re-enables the init button and clears both timeout flags.
    ''' </summary>
    Private Sub RemHandler()
        RemoveHandler TimWaitMsg.Elapsed, AddressOf TimWaitMsg_Elapsed
        RemoveHandler TimModemTO.Elapsed, AddressOf TimModemTO_Elapsed
        SetThreadSafeProperty(btnInitModem, Function() _
                btnInitModem.Enabled, True)
        gToLong = False
        gToShort = False

    End Sub
    ''' <summary>
    ''' Arms only the short-wait handler; removing before adding keeps a single subscription, since
    ''' a second AddHandler would make one tick run the handler twice. The long-timeout handler is
    ''' left as it is, and both flags restart from False for the next step.
    ''' </summary>
    Private Sub RiarmaTimeOut()
        RemoveHandler TimWaitMsg.Elapsed, AddressOf TimWaitMsg_Elapsed
        AddHandler TimWaitMsg.Elapsed, AddressOf TimWaitMsg_Elapsed
        gToLong = False
        gToShort = False
    End Sub
#End Region

    ''' <summary>
    ''' Each call runs one state of the init sequence: even states 0 to 24 send one AT command each,
    ''' 255 waits for the reply, and 50, 52 and 54 check network registration. A send state stores
    ''' itself in gOriginalStatus and the following state in gNextCase, then parks in 255; for
    ''' example state 4 sends AT+CLIP=1 and, once OK arrives, 255 moves to 6.
    ''' </summary>
    Public Sub InitGsm(ByVal ComModem As clsComPort)
        Dim msg As String
        Dim n2, n1, i0, i1 As Integer
        Dim out As String

        Select Case gCaseDriver
            Case 0
                ' Send states run only once the short wait has elapsed or state 255 has forced
                ' gToShort, which spaces commands out.
                If Not gToShort Then Exit Sub
                ' When retries run out, the whole initialisation is aborted.
                If Not CheckRetry() Then
                    InitFault(True)
                    Exit Sub
                End If
                out = "ATZ0" & vbCrLf
                If myDebug Then WriteToMonitor(out, False)
                ComModem.WriteLine(out)
                gToLong = False
                gOriginalStatus = 0
                gNextCase = 2
                gCaseDriver = 255
                RiarmaTimeOut()
            Case 2
                If Not gToShort Then Exit Sub
                If Not CheckRetry() Then
                    InitFault(True)
                    ' Chr(26) is Ctrl-Z, the character that ends SMS text entry on AT modems; here
                    ' it is written after the fault has been reported.
                    out = Chr(26)
                    ComModem.WriteLine(out)
                    Exit Sub
                End If
                out = "ATE0V1" & vbCrLf
                ComModem.WriteLine(out)
                If myDebug Then WriteToMonitor(out, False)
                gToLong = False
                gOriginalStatus = 2
                gCaseDriver = 255
                gNextCase = 4
                RiarmaTimeOut()
            Case 4
                If Not gToShort Then Exit Sub
                If Not CheckRetry() Then
                    InitFault(True)
                    Exit Sub
                End If
                out = "AT+CLIP=1" & vbCrLf
                ComModem.WriteLine(out)
                If myDebug Then WriteToMonitor(out, False)
                gToLong = False
                gOriginalStatus = 4
                gCaseDriver = 255
                gNextCase = 6
                RiarmaTimeOut()
            Case 6
                If Not gToShort Then Exit Sub
                If Not CheckRetry() Then
                    InitFault(True)
                    Exit Sub
                End If
                out = "AT+CBST=71,0,1" & vbCrLf
                ComModem.WriteLine(out)
                If myDebug Then WriteToMonitor(out, False)
                gToLong = False
                gOriginalStatus = 6
                gCaseDriver = 255
                gNextCase = 8
                RiarmaTimeOut()
            Case 8
                If Not gToShort Then Exit Sub
                If Not CheckRetry() Then
                    InitFault(True)
                    Exit Sub
                End If
                out = "AT&C1&D1" & vbCrLf
                ComModem.WriteLine(out)
                If myDebug Then WriteToMonitor(out, False)
                gToLong = False
                gOriginalStatus = 8
                gCaseDriver = 255
                gNextCase = 10
                RiarmaTimeOut()
            Case 10
                If Not gToShort Then Exit Sub
                If Not CheckRetry() Then
                    InitFault(True)
                    Exit Sub
                End If
                out = "ATS0=0" & vbCrLf
                ComModem.WriteLine(out)
                If myDebug Then WriteToMonitor(out, False)
                gToLong = False
                gOriginalStatus = 10
                gCaseDriver = 255
                gNextCase = 12
                RiarmaTimeOut()
            Case 12
                If Not gToShort Then Exit Sub
                If Not CheckRetry() Then
                    InitFault(True)
                    Exit Sub
                End If
                out = "AT+CMGF=1" & vbCrLf
                ComModem.WriteLine(out)
                If myDebug Then WriteToMonitor(out, False)
                gToLong = False
                gOriginalStatus = 12
                gCaseDriver = 255
                gNextCase = 14
                RiarmaTimeOut()
            Case 14
                If Not gToShort Then Exit Sub
                If Not CheckRetry() Then
                    InitFault(True)
                    Exit Sub
                End If
                out = "AT+CR=1" & vbCrLf
                ComModem.WriteLine(out)
                If myDebug Then WriteToMonitor(out, False)
                gToLong = False
                gOriginalStatus = 14
                gCaseDriver = 255
                gNextCase = 16
                RiarmaTimeOut()
            Case 16
                If Not gToShort Then Exit Sub
                If Not CheckRetry() Then
                    InitFault(True)
                    Exit Sub
                End If
                out = "AT+CRC=1" & vbCrLf
                ComModem.WriteLine(out)
                If myDebug Then WriteToMonitor(out, False)
                gToLong = False
                gOriginalStatus = 16
                gCaseDriver = 255
                gNextCase = 18
                RiarmaTimeOut()
            Case 18
                If Not gToShort Then Exit Sub
                If Not CheckRetry() Then
                    InitFault(True)
                    Exit Sub
                End If
                out = "AT+CMEE=0" & vbCrLf
                ComModem.WriteLine(out)
                If myDebug Then WriteToMonitor(out, False)
                gToLong = False
                gOriginalStatus = 18
                gCaseDriver = 255
                gNextCase = 20
                RiarmaTimeOut()
            Case 20
                If Not gToShort Then Exit Sub
                If Not CheckRetry() Then
                    InitFault(True)
                    Exit Sub
                End If
                out = "AT+CSDH=0" & vbCrLf
                ComModem.WriteLine(out)
                If myDebug Then WriteToMonitor(out, False)
                gToLong = False
                gOriginalStatus = 20
                gCaseDriver = 255
                gNextCase = 22
                RiarmaTimeOut()
            Case 22
                If Not gToShort Then Exit Sub
                If Not CheckRetry() Then
                    InitFault(True)
                    Exit Sub
                End If
                out = "AT+CSMP=17,167,0,0" & vbCrLf
                ComModem.WriteLine(out)
                If myDebug Then WriteToMonitor(out, False)
                gToLong = False
                gOriginalStatus = 22
                gCaseDriver = 255
                gNextCase = 24
                RiarmaTimeOut()
            Case 24
                If Not gToShort Then Exit Sub
                If Not CheckRetry() Then
                    InitFault(True)
                    Exit Sub
                End If
                out = "AT+CNMI=2,2,0,0,0" & vbCrLf
                ComModem.WriteLine(out)
                If myDebug Then WriteToMonitor(out, False)
                gOriginalStatus = 24
                gCaseDriver = 255
                gNextCase = 50
                RiarmaTimeOut()
                ' RiarmaTimeOut has just cleared gToShort; setting it again means state 255 either
                ' advances on OK or, with no OK and no long timeout, goes back to resend without
                ' waiting for the short timer.
                gToShort = True

            ' Registration query. From 50 the reply first passes the OK check in 255 and then
            ' reaches 52; from 54, the re-query path, the machine jumps straight to 52 so the CREG
            ' line is parsed without waiting for OK. The retries used here are the 20 set when 255
            ' enters 52.
            Case 50, 54
                If Not gToShort Then Exit Sub
                If Not CheckRetry() Then
                    InitFault(True)
                    Exit Sub
                End If
                RiarmaTimeOut()
                out = "AT+CREG?" & vbCrLf
                ComModem.WriteLine(out)
                If myDebug Then WriteToMonitor(out, False)
                If gCaseDriver = 50 Then
                    gOriginalStatus = 50
                    gCaseDriver = 255
                    gNextCase = 52
                Else
                    gCaseDriver = 52
                End If

            Case 52
                If myDebug Then
                    If Len(gMsgDaModem) > 0 Then WriteToMonitor(gMsgDaModem, True)
                End If
                'STRIPPA DATI AGGIUNTIVI
                n2 = InStr(1, gMsgDaModem, "+CREG: ", vbTextCompare)
                ' Parses +CREG: <n>,<stat>. Example: for "+CREG: 0,1" CR LF "OK", n2 = 1; Mid from
                ' 8 leaves "0,1" CR LF "OK"; cutting at the CR gives "0,1"; the comma is at 2, so
                ' the value after it is 1. A stat of 1 (home network) or 5 (roaming) counts as
                ' registered.
                If n2 > 0 Then
                    n1 = Len(gMsgDaModem)
                    gMsgDaModem = Mid(gMsgDaModem, n2 + 7, n1 - n2 + 6)
                    'VERIFICA CHE DOPO SIA PARTITO IL SECONDO VALORE
                    n2 = InStr(1, gMsgDaModem, ",", vbTextCompare)
                    n1 = InStr(1, gMsgDaModem, vbCr, vbTextCompare)
                    ' A comma and a CR are both required; without them no decision is made here
                    ' and gRegistered keeps its earlier value for the check below.
                    If n2 > 0 And n1 > 0 Then
                        gMsgDaModem = Mid(gMsgDaModem, 1, n1 - 1)
                        n2 = InStr(1, gMsgDaModem, ",", vbTextCompare)
                        i0 = Len(gMsgDaModem)
                        i1 = CInt(Val(Mid(gMsgDaModem, n2 + 1, i0 - n2)))
                        If i1 = 1 Or i1 = 5 Then
                            gRegistered = True
                            If myDebug Then
                                msg = "MODEM REGISTRATO!"
                                WriteToMonitor(msg, True)
                            End If
                            WrWarn("Modem REGISTRATO")
                        Else
                            gRegistered = False
                            If myDebug Then
                                msg = "MODEM NON REGISTRATO!"
                                WriteToMonitor(msg, True)
                            End If
                            WrWarn("Modem NON REGISTRATO")
                        End If
                    End If
                    gMsgDaModem = ""
                    'FINE INIZIALIZZAZIONE MODEM
                    If gRegistered Then
                        gCaseDriver = 500
                        gMsgDaModem = ""
                        InitFault(False)
                    Else
                        gCaseDriver = 54
                        gMsgDaModem = ""
                        RiarmaTimeOut()
                        RaiseEvent evIOModem(Nothing)
                    End If
                Else
                    ' With no +CREG line yet, the state keeps waiting until the long timeout
                    ' fires, then re-queries at once by forcing gToShort.
                    If gToLong Then
                        gCaseDriver = 54
                        gMsgDaModem = ""
                        RiarmaTimeOut()
                        gToShort = True
                        RaiseEvent evIOModem(Nothing)
                    End If
                End If

            ' Shared wait for every send step. On OK it moves to gNextCase with gToShort preset so
            ' the next send runs at once, and gives 5 retries, or 20 for the registration parse.
            ' The buffer is kept only when heading to 52 or beyond, so the parse still sees the
            ' reply. A long timeout aborts the init, and a short wait without OK sets gRetryModem
            ' to 3 and returns to the step in gOriginalStatus to resend.
            Case 255
                If CheckRxOk() Then
                    If myDebug Then WriteToMonitor(gMsgDaModem, True)
                    gCaseDriver = gNextCase
                    gToShort = True
                    If gCaseDriver < 52 Then gMsgDaModem = ""
                    gRetryModem = 5
                    If gCaseDriver = 52 Then gRetryModem = 20
                    RaiseEvent evIOModem(gMsgDaModem)
                ElseIf gToLong Then
                    InitFault(True)
                    out = Chr(26)
                    ComModem.WriteLine(out)
                ElseIf gToShort Then
                    gMsgDaModem = ""
                    gRetryModem = 3
                    gCaseDriver = gOriginalStatus
                    RaiseEvent evIOModem(Nothing)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Stops the timers and re-enables the init and send buttons; with errini True it also reports
    ''' the failure and parks the machine in 99.
    ''' </summary>
    Private Sub InitFault(errini As Boolean)
        RemHandler()
        If errini Then
            Dim msg As String = "*** ATTENZIONE: PROBLEMI DURANTE L'INIZIALIZZAZIONE DEL MODEM! ***"
            WriteToMonitor(msg, True)
        End If
        ' Neither InitGsm nor IoModemGsm has a case for 99, so after a fault both ignore events
        ' until gCaseDriver is set again; a registered modem stays in 500 to take incoming SMS.
        If errini Then gCaseDriver = 99
        gMsgDaModem = ""
        RemHandler()
        SetThreadSafeProperty(btnInitModem, Function() _
                btnInitModem.Enabled, True)
        SetThreadSafeProperty(btnSendSmsProg, Function() _
                btnSendSmsProg.Enabled, True)
        SetThreadSafeProperty(btnSendSmsUser, Function() _
                btnSendSmsUser.Enabled, True)
        SetThreadSafeProperty(btnSendSms, Function() _
                btnSendSms.Enabled, True)
    End Sub
    ''' <summary>
    ''' Each call runs one state of the post-init machine: 500 is idle, 502 handles unsolicited
    ''' input, 560 and 562 read a stored SMS, 570 to 574 delete, 580 to 583 send, and 584 and 585
    ''' probe with a bare AT. Each of these paths returns to 500 on success or failure.
    ''' </summary>
    Public Sub IoModemGsm(ByVal ComModem As clsComPort)
        Dim pos As Integer
        Dim out As String
        Dim FileText As Boolean
        Dim n1, n2, n3, n4 As Integer
        Dim lastrec As Integer
        Dim lastrecv As Integer
        Dim warnOnly As String
        warnOnly = "Attenzione"
        Dim msg As String
        Select Case gCaseDriver
            Case 500
                ' Any data arriving while idle starts a 502 pass, raised at once with the buffer
                ' as it stands.
                If (Len(gMsgDaModem) <> 0) Then
                    gCaseDriver = 502
                    RiarmaTimeOut()
                    RaiseEvent evIOModem(gMsgDaModem)
                End If

            Case 502
                ' A long timeout with nothing received returns quietly to idle; otherwise the
                ' buffer is inspected once it holds a full line ending in CR.
                If gToLong And (Len(gMsgDaModem) = 0) Then
                    RemHandler()
                    gCaseDriver = 500
                    Exit Sub
                Else
                    pos = InStr(1, gMsgDaModem, vbCr, vbTextCompare)
                    If pos <> 0 Then
                        pos = InStr(1, gMsgDaModem, "ERROR", vbTextCompare)
                        If pos > 0 Then
                            RemHandler()
                            gMsgDaModem = ""
                            gCaseDriver = 500
                        Else
                            If myDebug Then
                                WriteToMonitor(gMsgDaModem, True)
                            End If
                            ' +CMT is an SMS handed over directly by the modem, as set by
                            ' AT+CNMI=2,2 during init. Example: in +CMT: "+123","",... the quote
                            ' before the plus sign is at n1 = 7 and the "," after the number at n2
                            ' = 12, so Mid(s, 8, 4) gives "+123", plus sign included. The text is
                            ' the line between the first and second CR LF found from n2 + 15
                            ' onward.
                            pos = InStr(1, gMsgDaModem, "+CMT", vbTextCompare)
                            If pos > 0 Then
                                msg = """+"
                                n1 = InStr(pos, gMsgDaModem, msg, vbTextCompare)
                                If n1 > 0 Then
                                    pos = n1 + 1
                                    msg = ""","""
                                    n2 = InStr(pos, gMsgDaModem, msg, vbTextCompare)
                                    If n2 > 0 Then
                                        gTelephoneSourceSms = Mid(gMsgDaModem, n1 + 1, n2 - n1 - 1)
                                        pos = n2 + 15
                                        n3 = InStr(pos, gMsgDaModem, vbCrLf, vbTextCompare)
                                        If n3 > 0 Then
                                            pos = n3 + 2
                                            n4 = InStr(pos, gMsgDaModem, vbCrLf, vbTextCompare)
                                            If n4 > 0 Then
                                                gTestoSmsRx = Mid(gMsgDaModem, n3 + 2, n4 - n3 - 2)
                                                msg = "SMS RICEVUTO DAL N°:" & gTelephoneSourceSms & "   TESTO: " & gTestoSmsRx
                                                WriteToMonitor(msg, True)
                                                RemHandler()
                                                gMsgDaModem = ""
                                                ' After logging the SMS, state 574 deletes every
                                                ' stored message.
                                                gCaseDriver = 574
                                                RaiseEvent evIOModem(Nothing)
                                                Exit Sub
                                            End If

                                        End If
                                    End If

                                End If
                            End If
                            ' A complete line that is not a parsable +CMT is dropped and the state
                            ' returns to idle, except while gToLong is set, when the buffer and
                            ' state 502 are kept.
                            If gToLong Then
                            Else
                                RemHandler()
                                gMsgDaModem = ""
                                gCaseDriver = 500

                            End If
                        End If
                    Else
                        If gToLong Then
                            RemHandler()
                            gMsgDaModem = ""
                            gCaseDriver = 500
                        End If
                    End If
                End If
            Case 560
                If gToShort Then
                    FileText = False
                    ' A gNumeroSms of 0 sends the CMGD test command and moves to 568; any other
                    ' number reads that message with AT+CMGR, and 562 parses the reply.
                    If gNumeroSms = 0 Then
                        msg = "AT+CMGD=?" & vbCrLf
                        FileText = True
                    Else
                        msg = "AT+CMGR=" & gNumeroSms & vbCrLf
                    End If
                    ComModem.WriteLine(msg)
                    If myDebug Then
                        WriteToMonitor(msg, False)
                    End If
                    RiarmaTimeOut()
                    gMsgDaModem = ""
                    If FileText Then
                        gCaseDriver = 568
                    Else
                        gCaseDriver = 562
                    End If
                End If

            Case 562
                If gToLong Then
                    RemHandler()
                    gMsgDaModem = ""
                    gCaseDriver = 500
                    If myDebug Then
                        msg = "Lettura SMS fallita!"
                        WriteToMonitor(msg, True)
                    End If
                ElseIf Len(gMsgDaModem) > 0 Then
                    If myDebug Then
                        WriteToMonitor(gMsgDaModem, False)
                    End If
                    'RECUPERA IL DATO
                    'SERCHA I DATI UTULI
                    msg = "READ"","""
                    ' Parses a CMGR reply such as +CMGR: "REC READ","+123",,"<date>,<time>" CR LF
                    ' <text> CR LF OK. After cutting past READ"," (7 characters) the buffer starts
                    ' with the number; for +123" the first comma from position 2 is at 6, so
                    ' Mid(1, 4) drops the closing quote.
                    pos = InStr(1, gMsgDaModem, msg, vbTextCompare)
                    lastrec = Len(gMsgDaModem)
                    FileText = False
                    If pos > 0 Then
                        gMsgDaModem = Mid(gMsgDaModem, pos + 7, lastrec - pos - 6)
                        pos = InStr(2, gMsgDaModem, ",", vbTextCompare)
                        If pos > 0 Then
                            gTelephoneSourceSms = Mid(gMsgDaModem, 1, pos - 2)
                            lastrec = Len(gMsgDaModem)
                            'SPEZZA A DATO CARTERIZZATO DEL SMS
                            gMsgDaModem = Mid(gMsgDaModem, pos + 1, lastrec - pos + 1)
                            ' The buffer now starts at the comma before the timestamp: lastrec is
                            ' its opening quote, pos is the comma between date and time, n1 is the
                            ' closing quote and n2 is the OK. The date is the 8 characters after
                            ' lastrec and the time the 8 after pos.
                            lastrec = InStr(1, gMsgDaModem, """", vbTextCompare)
                            If lastrec > 0 Then
                                pos = InStr(2, gMsgDaModem, ",", vbTextCompare)
                                If pos > lastrec Then
                                    n1 = InStr(3, gMsgDaModem, """", vbTextCompare)
                                    If n1 > pos Then
                                        n2 = InStr(4, gMsgDaModem, "OK", vbTextCompare)
                                        If n2 > n1 Then
                                            gDataSms = Mid(gMsgDaModem, lastrec + 1, 8)
                                            gOrarioSms = Mid(gMsgDaModem, pos + 1, 8)
                                            ' The text starts 3 characters past the closing quote,
                                            ' skipping the quote and CR LF, and is n2 - n1 - 5
                                            ' long; for example n1 = 23 and n2 = 30 give 2
                                            ' characters from position 26. At 5 or fewer,
                                            ' gTestoSmsRx keeps its previous value.
                                            lastrecv = n2 - n1
                                            If lastrecv > 5 Then
                                                gTestoSmsRx = Mid(gMsgDaModem, n1 + 3, lastrecv - 5)
                                            End If
                                            WriteToMonitor(gTestoSmsRx, False)
                                            FileText = True
                                            gMsgDaModem = ""
                                            gCaseDriver = 574
                                            RaiseEvent evIOModem(Nothing)
                                        End If
                                    End If

                                End If

                            End If
                        End If
                    End If
                    ' Any failed parse step leaves FileText False, which drops the reply, returns
                    ' to idle and shows a modal box to the user.
                    If Not FileText Then
                        'ERRORE DATO
                        RemHandler()
                        gMsgDaModem = ""
                        gCaseDriver = 500
                        MsgBox("Lettura SMS non riuscita", MsgBoxStyle.OkOnly, warnOnly)
                    End If

                End If

            Case 570
                'Cancella Sms
                out = "AT+CMGD=" & gNumeroSms & "," & 0 & vbCrLf
                ComModem.WriteLine(out)
                If myDebug Then WriteToMonitor(out, False)
                gMsgDaModem = ""
                gCaseDriver = 571
                gToLong = False
            Case 571
                ' A timeout and an OK both return to idle; only the timeout path detaches the
                ' timers.
                If gToLong Then
                    gCaseDriver = 500
                    RemHandler()
                ElseIf Len(gMsgDaModem) > 0 Then
                    If myDebug Then WriteToMonitor(gMsgDaModem, False)
                    n1 = InStr(1, gMsgDaModem, "OK", vbTextCompare)
                    If n1 > 0 Then
                        gMsgDaModem = ""
                        gCaseDriver = 500
                    End If
                End If
            Case 574
                'Cancella Sms
                out = "AT+CMGD=1,4" & vbCrLf
                If myDebug Then WriteToMonitor(out, False)
                ComModem.WriteLine(out)
                gMsgDaModem = ""
                gCaseDriver = 571
                gToLong = False
                RiarmaTimeOut()
            Case 580
                'invio del sms da sistema
                RiarmaTimeOut()
                gMsgDaModem = ""
                ' Text-mode send: the modem answers the CMGS command with a > prompt, which state
                ' 581 waits for.
                out = "AT+CMGS=" & gTelephoneForSms & vbCrLf
                ComModem.WriteLine(out)
                If myDebug Then WriteToMonitor(out, False)
                gCaseDriver = 581
            Case 581
                If gToLong Then
                    gCaseDriver = 500
                    restoreButtonSend(True)
                ElseIf Len(gMsgDaModem) > 0 Then
                    If myDebug Then
                        WriteToMonitor(gMsgDaModem, False)
                    End If
                    'RECUPERA IL PROMPT
                    n1 = InStr(1, gMsgDaModem, ">", vbTextCompare)
                    If n1 > 0 Then
                        gMsgDaModem = ""
                        gCaseDriver = 582
                        RiarmaTimeOut()
                        RaiseEvent evIOModem(Nothing)
                    End If
                End If
            Case 582
                RiarmaTimeOut()
                gMsgDaModem = ""
                ' Ctrl-Z (Chr(26)) closes the message body and makes the modem transmit it.
                out = gTextForSms & Chr(26)
                ComModem.WriteLine(out)
                If myDebug Then
                    WriteToMonitor(out, True)
                End If
                gCaseDriver = 583
            Case 583
                If gToLong Then
                    gCaseDriver = 500
                    restoreButtonSend(True)
                ElseIf Len(gMsgDaModem) > 0 Then
                    If myDebug Then
                        WriteToMonitor(gMsgDaModem, False)
                    End If
                    ' Success needs both OK and the +CMGS: reference in the buffer; a reply
                    ' holding only one of them keeps the state waiting for more data or for
                    ' gToLong.
                    n1 = InStr(1, gMsgDaModem, "OK", vbTextCompare)
                    If n1 > 0 Then
                        n1 = InStr(1, gMsgDaModem, "+CMGS:", vbTextCompare)
                        If n1 > 0 Then
                            RemHandler()
                            restoreButtonSend(False)
                            gMsgDaModem = ""
                            gCaseDriver = 500
                            msg = "SMS INOLTRATO!  ATTENDERE L'EVENTUALE SMS DI RISCONTRO"
                            WriteToMonitor(msg, True)
                        End If
                    End If
                End If

            Case 584
                out = "AT" & vbCr
                ComModem.WriteLine(out)
                If myDebug Then WriteToMonitor(out, False)
                ' gToLong is set directly here, so any pass through 585 without an OK reports no
                ' answer at once.
                gToLong = True
                gCaseDriver = 585
            Case 585
                If CheckRxOk() Then
                    ' An OK clears gDataModemConnect, returns to idle and forces gToShort.
                    gDataModemConnect = False
                    gMsgDaModem = ""
                    gCaseDriver = 500
                    gToShort = True
                ElseIf gToLong Then
                    gMsgDaModem = ""
                    gCaseDriver = 500
                    MsgBox("Comando <AT> senza risposta", MsgBoxStyle.OkOnly, warnOnly)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Clears the buffer and re-enables the three send buttons; warn True also shows the failure
    ''' box, while the success path in 583 passes False.
    ''' </summary>
    Private Sub restoreButtonSend(warn As Boolean)
        gMsgDaModem = ""
        If warn Then
            MsgBox("TRASMISSIONE SMS NON RIUSCITA", MsgBoxStyle.OkOnly, "Attenzione")
        End If
        SetThreadSafeProperty(btnSendSmsProg, Function() _
                btnSendSmsProg.Enabled, True)
        SetThreadSafeProperty(btnSendSmsUser, Function() _
                btnSendSmsUser.Enabled, True)
        SetThreadSafeProperty(btnSendSms, Function() _
                btnSendSms.Enabled, True)
    End Sub
    Public Function CheckError() As Boolean
        Dim out As Boolean
        out = False
        ' True only when the buffer contains the text CMS ERROR: 321, in any letter case.
        If InStr(1, gMsgDaModem, "CMS ERROR: 321", vbTextCompare) > 0 Then
            out = True
        End If
        Return out
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'prova exit to command
        Dim msg As String
        msg = Chr(26)
        ' Writes Ctrl-Z straight to SerialPortGsm, bypassing the state machine and its flags.
        SerialPortGsm.WriteLine(msg)
    End Sub

    ''' <summary>
    ''' Acts only when this option becomes checked: it shows its controls and hides chkProgGprs and
    ''' txtLocalPort2, and the other option's handler sets its own layout.
    ''' </summary>
    Private Sub rbSmsPerseo_CheckedChanged(sender As Object, e As EventArgs) Handles rbSmsPerseo.CheckedChanged
        If rbSmsPerseo.Checked Then
            Label10.Visible = True
            txtKeepCassio.Visible = True
            txtCodeCassio.Visible = True
            chkProgGprs.Visible = False
            txtLocalPort2.Visible = False
            lblNota.Visible = True
            txtTelForCassio.Visible = True
            txtCodeCassio.Visible = True
            Label8.Visible = True
            Label4.Visible = True
        End If
    End Sub
    Private Sub rbSmsDunia_CheckedChanged(sender As Object, e As EventArgs) Handles rbSmsDunia.CheckedChanged
        If rbSmsDunia.Checked Then
            Label10.Visible = False
            txtKeepCassio.Visible = False
            lblNota.Visible = False
            chkProgGprs.Visible = True
            txtRemPort2.Visible = True
            txtLocalPort2.Visible = True
            ' With formBase.FlagSmsEstesi set, the code and phone fields and their labels stay
            ' visible for this option too.
            If formBase.FlagSmsEstesi Then
                txtCodeCassio.Visible = True
                txtTelForCassio.Visible = True
                Label8.Visible = True
                Label4.Visible = True
            Else
                txtCodeCassio.Visible = False
                txtTelForCassio.Visible = False
                Label8.Visible = False
                Label4.Visible = False
            End If
        End If
    End Sub
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Toggles masking of the password box; Chr(0) as PasswordChar means no mask character is
        ' used, and "#" masks every character again.
        If txtMyPassword.PasswordChar = "#" Then
            txtMyPassword.PasswordChar = Chr(0)
        Else
            txtMyPassword.PasswordChar = "#"c
        End If
    End Sub

End Class
