' Decodes a parameter block received as bytes in myPar.memoPar and writes the values into the
' configuration fields of the same myPar object. The block is a run of entries. Each entry has an
' 8-byte header (a 4-character ASCII tag, one byte read into lenVoce, an item count, and a
' little-endian 16-bit payload length) followed by its payload. CaseParamTarget walks these
' entries in order while holding a lock on the form and dispatches on the tag. Some entries also
' change form state: the version entry switches the Tipo2G/Tipo4G mode that later entries use to
' check their lengths, and the time and ID3 entries update controls. The function returns True
' only when numByte is nonzero, every non-empty entry has a known tag, and no exception occurs.
Imports System.Threading
Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Partial Public Class formBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Decodes memoPar up to numByte in one call and writes fields on myPar, which the caller
    ''' passes ByRef and sees after return. Entries are applied in buffer order, so if a tag appears
    ''' twice the later entry wins for the fields it writes. A False result undoes nothing. Parsing
    ''' goes on after an unknown tag, and fields written before an exception keep their values, so a
    ''' False block may still have changed most settings.
    ''' </summary>
    Private Function CaseParamTarget(ByRef myPar As MyParam, ByVal mgOffs As Integer) As Boolean

        ' nThread is scratch for the payload length that the zone-sized entries (INMd, INFn, IN&&,
        ' INFg, INAc) require. Each of those cases sets it again before comparing, so this
        ' starting value is only a default.
        Dim nThread As Integer = nLabelZone
        ' The whole decode runs while holding the form's monitor, so another thread that locks the
        ' same form waits until the block is fully applied. Control updates inside the lock go
        ' through BeginInvoke or SetThreadSafeProperty rather than setting control properties
        ' directly.
        SyncLock Me
            ' PunatoTastiera records where a string-list payload ends. The list cases read strings
            ' of varying length and then jump the cursor back here, so the next header is found
            ' from the payload length and not from how many strings were actually read.
            Dim PunatoTastiera As Integer = 0

            With myPar
                ' numByte is the count of meaningful bytes in memoPar and bounds the loop below.
                ' With zero there is nothing to decode, and the caller gets False without any
                ' field being touched.
                If .numByte = 0 Then Return False

                ' newRec counts entries whose payload length is zero (the noValue path). count1
                ' counts entries that reached the tag dispatch, whether the tag was known or not.
                Dim newRec As Integer = 0
                Dim count1 As Integer = 0

                ' doVoci becomes the result. It starts True and is cleared by an unknown tag or by
                ' an exception; nothing sets it back to True afterwards.
                Dim doVoci As Boolean
                doVoci = True

                ' ptrVoce is the single read cursor into memoPar. Each case must leave it at the
                ' first byte of the next header, either by adding the payload length or by
                ' restoring the saved end. A case that moved it by any other amount would make
                ' every following header be read from the wrong place.
                Dim ptrVoce As Integer
                ptrVoce = 0
                Dim lenVoce As Integer
                lenVoce = 0
                Dim nVoci As Integer
                nVoci = 0
                Dim lenValori As Integer
                lenValori = 0
                ' VoceStr receives the four tag bytes. valori is a 256-byte scratch buffer shared
                ' by the text and multi-byte cases. The largest copy into it below is 65 bytes, so
                ' each copy fits.
                Dim VoceStr(3) As Byte, valori(255) As Byte
                Dim voce As String
                voce = ""
                Dim stringValue As String
                stringValue = ""
                Dim count As UInt32
                count = 0
                Dim indice As UInt32
                indice = 0
                ' lenMemo is fixed before the loop starts, so the loop bound does not change while
                ' the block is being decoded.
                Dim lenMemo As Integer
                lenMemo = .numByte

                ' Any exception raised while reading leaves the loop and is handled by the Catch
                ' at the end. Examples are an index or copy range past the end of memoPar or past
                ' a target array.
                Try

                    Do
                        ' The tag is the first four header bytes. For example, the bytes T, E, L,
                        ' c, 00, 02, 07, 00 give tag "TELc", lenVoce 0, nVoci 2 and lenValori 7.
                        ' The 7 payload bytes then follow at header start + 8.
                        Array.Copy(.memoPar, ptrVoce, VoceStr, 0, 4)
                        voce = System.Text.Encoding.ASCII.GetString(VoceStr)

                        ptrVoce += 4

                        ' Most cases ignore the byte read into lenVoce. VXum uses it as the first
                        ' message slot, and WSLk overwrites it as its own offset counter.
                        lenVoce = .memoPar(ptrVoce)
                        ptrVoce += 1

                        ' nVoci is the item count for list entries such as phones, users, zones
                        ' and outputs. Most list cases cap it to the size of their target array
                        ' before looping; the header byte itself allows up to 255.
                        nVoci = .memoPar(ptrVoce)
                        ptrVoce += 1

                        ' The payload length is a little-endian 16-bit value: the byte at ptrVoce
                        ' is low and the next one is high. For example, bytes 10 01 give 1*256 +
                        ' 16 = 272. Being built from two bytes, it runs from 0 to 65535 and is
                        ' never negative.
                        lenValori = (.memoPar(ptrVoce + 1) * 256)
                        lenValori = lenValori + .memoPar(ptrVoce)

                        ' After this step ptrVoce points at the first payload byte, and every case
                        ' reads relative to it.
                        ptrVoce += 2

                        ' valori is zeroed for each entry, so any fixed-size copy into it is
                        ' followed by zero bytes; a 6-byte copy, for instance, leaves index 6
                        ' onwards at zero. Inside the list cases it is not cleared between items,
                        ' and each item's copy overwrites the same leading bytes.
                        For count = 0 To 255
                            valori(count) = 0
                        Next


                        If voce = "" Then
                            doVoci = False
                            Exit Do
                        End If

                        ' A zero-length entry consumes only its 8 header bytes and jumps to
                        ' noValue without looking at the tag. So even an unknown tag with an empty
                        ' payload keeps the result True and touches no field.
                        If lenValori <= 0 Then GoTo noValue

                        ' Every case reads its payload at ptrVoce and ends by moving ptrVoce past
                        ' the whole payload. Cases that read a fixed width therefore ignore any
                        ' payload bytes beyond that width.
                        Select Case voce
                            Case "VERS"
                                If lenValori > 0 Then
                                    ' The version text is taken from a 6-byte window. Because
                                    ' valori was cleared, the byte after the window is zero.
                                    Array.Copy(.memoPar, ptrVoce, valori, 0, 6)
                                    stringValue = ConvertArrayToString(valori)
                                    ' A version text of two characters or fewer does not replace
                                    ' Versione. In that case the "5U" test below runs on the
                                    ' version already stored in myPar.
                                    If stringValue.Length > 2 Then .Versione = stringValue
                                End If
                                ptrVoce += lenValori

                                count1 += 1
                                'Versione String formattata con numerseriale N Byte

                                'Verifiche tipologia core
                                If InStr(1, .Versione, "5U") Then
                                    ' Reached when Versione contains "5U" (InStr gives its 1-based
                                    ' position, or 0 when it is absent). Only a change of mode is
                                    ' acted on: if Tipo2G is already False, no warning is posted
                                    ' and the flags stay as they are.
                                    If Tipo2G Then
                                        '5U = Core necessita parametri Memoria A264
                                        Dim st As String
                                        st = "PARAMETRI RALRINIA 4G-LTE"
                                        ' BeginInvoke queues sdWrite on the label's thread and
                                        ' returns without waiting. The warning therefore appears
                                        ' later, while this thread keeps the lock and goes on
                                        ' parsing.
                                        lbl_Warning.BeginInvoke(New dWrite(AddressOf sdWrite), lbl_Warning, st)
                                        Tipo2G = False 'non chiedere UG
                                        Tipo4G = True
                                    End If
                                Else
                                    ' Reached when Versione lacks "5U". The mode is switched back
                                    ' to 2G only if it was 4G.
                                    If Tipo4G Then
                                        'Non è 4G
                                        Dim st As String
                                        st = "PARAMETRI RALRINIA 2G-GPRS"
                                        lbl_Warning.BeginInvoke(New dWrite(AddressOf sdWrite), lbl_Warning, st)
                                        ' The INMd, INFn, IN&&, INFg and INAc cases read the
                                        ' Tipo4G value set here. A VERS entry placed earlier in
                                        ' the same block therefore decides how those entries are
                                        ' size-checked. If VERS comes after them, they are checked
                                        ' against the mode left by an earlier call.
                                        Tipo2G = True
                                        Tipo4G = False
                                    End If
                                End If
                                count1 = count1

                            Case "TELc"
                                ' All nTelServer phone slots are emptied first. A payload carrying
                                ' fewer numbers then leaves the remaining slots blank instead of
                                ' holding old numbers.
                                For count = 0 To .nTelServer - 1
                                    .TelefoniCentrale(count) = ""
                                Next
                                ' Capping nVoci keeps the loop inside TelefoniCentrale. Numbers
                                ' beyond nTelServer stay in the payload and are skipped when the
                                ' cursor is restored below.
                                If nVoci > .nTelServer Then nVoci = .nTelServer

                                ' The end of the payload is saved before the cursor starts moving
                                ' through the strings.
                                PunatoTastiera = (ptrVoce + lenValori)
                                ' Numbers are packed back to back, each followed by one zero byte.
                                ' Take a payload holding the text 312, a zero byte, the text 45
                                ' and a zero byte (lenValori 7). The first pass stores "312",
                                ' moves 4 bytes and leaves 3; the second stores "45", moves 3 and
                                ' leaves 0. Once lenValori reaches 0 or less, the remaining slots
                                ' are not filled.
                                For count = 0 To (nVoci - 1)
                                    If lenValori > 0 Then
                                        'Telefono = String formattata con lunghezza Max 24Byte
                                        Array.Copy(.memoPar, ptrVoce, valori, 0, 24)
                                        ' Each number is read from a 24-byte window at the cursor.
                                        ' The cursor then moves by the text length plus its
                                        ' terminator.
                                        stringValue = ConvertArrayToString(valori)
                                        .TelefoniCentrale(count) = stringValue
                                        ptrVoce += stringValue.Length + 1 'testo terminato con 0
                                        lenValori -= stringValue.Length + 1
                                    End If
                                Next
                                ' Restoring the saved end puts the cursor on the next header
                                ' whatever the strings consumed. This holds when lenValori ran out
                                ' early and when items were dropped by the cap.
                                ptrVoce = PunatoTastiera

                                count1 += 1

                            Case "TELF"
                                ' All four channel flags of every phone slot are cleared first, so
                                ' only set bits in the payload turn a flag on.
                                For count = 0 To .nTelServer - 1
                                    .fTxDati(count) = False
                                    .fTxSms(count) = False
                                    .fTxFonia(count) = False
                                    .fTxFax(count) = False
                                Next

                                ' One flag byte per phone, starting at the payload. The pointer
                                ' moves by the payload length, so flag bytes for phones beyond
                                ' nTelServer are stepped over.
                                indice = ptrVoce
                                ptrVoce += lenValori
                                If nVoci > .nTelServer Then nVoci = .nTelServer

                                If lenValori > 0 Then
                                    'Attiva dove TxDati
                                    For count = 0 To (nVoci - 1)
                                        ' Each flag byte is tested against the four masks
                                        ' independently. One byte can therefore enable data, SMS,
                                        ' voice and fax for the same phone at once.
                                        valori(count) = .memoPar(indice + count)
                                        If (valori(count) And .mkTxDati) > 0 Then .fTxDati(count) = True
                                        If (valori(count) And .mkTxSms) > 0 Then .fTxSms(count) = True
                                        If (valori(count) And .mkTxFonia) > 0 Then .fTxFonia(count) = True
                                        If (valori(count) And .mkTxFax) > 0 Then .fTxFax(count) = True
                                    Next
                                End If

                                count1 += 1

                            Case "PCD3"
                                'Periferica LCD3
                                '4 bytes = icaCode (11503)
                                .CodicePeriferica = 0
                                ' The device code is four bytes read with BitConverter, which uses
                                ' the host's byte order. On the usual little-endian Windows host,
                                ' that matches the low-byte-first words built by hand elsewhere in
                                ' this method.
                                Array.Copy(.memoPar, ptrVoce, valori, 0, 4)
                                .CodicePeriferica = BitConverter.ToUInt32(valori, 0)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "ASTO"
                                'Waiting response
                                .timWaitResponce = 0
                                '1 Byte, timeout in sec
                                .timWaitResponce = .memoPar(ptrVoce)
                                ' This is a single-byte value, so only payload byte 0 is read (0
                                ' to 255). Adding lenValori skips any further bytes. CLTR, CLDL,
                                ' WSVc, INFc, WSPt, BTLO and the other one-byte cases below work
                                ' the same way.
                                ptrVoce += lenValori

                                count1 += 1

                            Case "RPTO"
                                'Repeat send for waiting responce timeout
                                .timWaitRetry = 0
                                '2 Byte, timeout in seconds
                                .timWaitRetry = (.memoPar(ptrVoce + 1) * 256)
                                ' The retry time is a little-endian word. For example, bytes 2C 01
                                ' give 1*256 + 44 = 300.
                                .timWaitRetry += .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "DTTO"
                                'Data timeOut communication
                                '0 - Waiting max 2Min for CALLER ID
                                '1 - Waiting for receive all Data

                                For count = 0 To 2
                                    ' All three connection timers are reset before the payload's
                                    ' three words are read. The payload is expected to hold at
                                    ' least 6 bytes.
                                    .timMaxConnection(count) = 0
                                Next

                                ' Word 0 comes from payload bytes 0 and 1, word 1 from bytes 2 and
                                ' 3, and word 2 from bytes 4 and 5, each low byte first.
                                .timMaxConnection(0) = (.memoPar(ptrVoce + 1) * 256)
                                .timMaxConnection(0) += .memoPar(ptrVoce)

                                .timMaxConnection(1) = (.memoPar(ptrVoce + 3) * 256)
                                .timMaxConnection(1) += .memoPar(ptrVoce + 2)

                                .timMaxConnection(2) = (.memoPar(ptrVoce + 5) * 256)
                                .timMaxConnection(2) += .memoPar(ptrVoce + 4)

                                ptrVoce += lenValori


                                count1 += 1

                            Case "SYNT"
                                For count = 0 To 3
                                    ' SYNT follows the DTTO pattern with four words, at payload
                                    ' offsets 0, 2, 4 and 6.
                                    .timSurviveDevice(count) = 0
                                Next


                                .timSurviveDevice(0) = (.memoPar(ptrVoce + 1) * 256)
                                .timSurviveDevice(0) += .memoPar(ptrVoce)

                                .timSurviveDevice(1) = (.memoPar(ptrVoce + 3) * 256)
                                .timSurviveDevice(1) += .memoPar(ptrVoce + 2)

                                .timSurviveDevice(2) = (.memoPar(ptrVoce + 5) * 256)
                                .timSurviveDevice(2) += .memoPar(ptrVoce + 4)

                                .timSurviveDevice(3) = (.memoPar(ptrVoce + 7) * 256)
                                .timSurviveDevice(3) += .memoPar(ptrVoce + 6)

                                ptrVoce += lenValori

                                count1 += 1

                            Case "CLTR"
                                'Numero retry chiamata telefonica
                                '1 Byte
                                .NumeroRetryDial = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "CLDL"
                                'Intervallo tra chiamata retry
                                '1 Byte, timeout in sec
                                .timIntervalDial = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "LFTO"
                                'Intervallo attesa Ring caduta linea
                                '2 Byte, timeout in msec
                                .timSurviveRing = (.memoPar(ptrVoce + 1) * 256)
                                .timSurviveRing += .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "WSVt"
                                'Intervallo tra Controlli periferihce RS485
                                '4 byte, timeout in centinaia sec
                                Array.Copy(.memoPar, ptrVoce, valori, 0, 4)
                                ' This is a 4-byte value read in host byte order, as in PCD3.
                                ' Payload bytes beyond the first four are skipped with the rest of
                                ' the entry.
                                .timSurviveWireless = BitConverter.ToUInt32(valori, 0)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "WSVc"
                                'Periferiche lontane, numero connessioni falite
                                '1 Byte numero Max fallimenti
                                .NumFaultSurvive = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "INFc"
                                'Informazione contatore ciclo
                                'Numero cicli per Auto disattivazione ingressi, Solo in modalità STAND BY = ENABLED
                                '1 Byte numero cicli
                                .NumCicliAutoEsclusione = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "USFg"
                                '4 Byte Flags Abilitazione PANIC Sabotaggio funzioni allarme per ogni utente
                                'una maschera a 32 bit per utente
                                For indice = 0 To .maxUsers - 1
                                    ' Every per-user permission is cleared for all maxUsers users,
                                    ' so a user absent from the payload ends with no permissions.
                                    .enabUserPanic(indice) = False
                                    .enabPanicRelay(indice) = False
                                    .enabPanicIntSiren(indice) = False
                                    .enabPanicExtSiren(indice) = False
                                    .enabAreaA(indice) = False
                                    .enabAreaB(indice) = False
                                    .enabAreaC(indice) = False
                                    .enabSmsCommand(indice) = False
                                    .enabMaster(indice) = False
                                Next

                                If nVoci > .maxUsers Then nVoci = .maxUsers

                                ' indice walks the payload as a byte cursor, four bytes per user,
                                ' while ptrVoce stays at the payload start. For example, user 3's
                                ' mask is read from payload bytes 12 to 15. After the loop,
                                ' ptrVoce moves by the whole payload length, so masks for users
                                ' past maxUsers are skipped.
                                indice = ptrVoce
                                If lenValori > 0 Then
                                    For count = 0 To (nVoci - 1)
                                        Array.Copy(.memoPar, indice, valori, 0, 4)
                                        Dim values As UInt32
                                        values = BitConverter.ToUInt32(valori, 0)

                                        ' Each mask bit is tested on its own, so one 32-bit value
                                        ' can grant any combination of the nine permissions. A
                                        ' flag stays False unless its bit is set.
                                        If (values And .mkUserPanic) > 0 Then .enabUserPanic(count) = True
                                        If (values And .mkUserSetRelay) > 0 Then .enabPanicRelay(count) = True
                                        If (values And .mkUserSetIntSiren) > 0 Then .enabPanicIntSiren(count) = True
                                        If (values And .mkUserSetExtSiren) > 0 Then .enabPanicExtSiren(count) = True
                                        If (values And .mkUserEnabAreaA) > 0 Then .enabAreaA(count) = True
                                        If (values And .mkUserEnabAreaB) > 0 Then .enabAreaB(count) = True
                                        If (values And .mkUserEnabAreaC) > 0 Then .enabAreaC(count) = True
                                        If (values And .mkUserEnabSmsCommand) > 0 Then .enabSmsCommand(count) = True
                                        If (values And .mkUserMaster) > 0 Then .enabMaster(count) = True

                                        indice += 4
                                    Next
                                End If

                                ptrVoce += lenValori
                                count1 += 1

                            Case "USNm"
                                'Nome utente 17 Byte/Utente
                                For count = 0 To (.maxUsers - 1)
                                    ' User names are cleared for all maxUsers slots. They are then
                                    ' filled from a packed list of zero-terminated names, each
                                    ' read through a 17-byte window, in the same way as the TELc
                                    ' phone numbers.
                                    .NameUsers(count) = ""
                                Next
                                If nVoci > .maxUsers Then nVoci = .maxUsers

                                PunatoTastiera = (ptrVoce + lenValori)
                                For count = 0 To (nVoci - 1)
                                    If lenValori > 0 Then
                                        Array.Copy(.memoPar, ptrVoce, valori, 0, 17)
                                        stringValue = ConvertArrayToString(valori)
                                        .NameUsers(count) = stringValue
                                        ptrVoce += stringValue.Length + 1 'testo terminato con 0
                                        lenValori -= stringValue.Length + 1
                                    End If
                                Next
                                ptrVoce = PunatoTastiera

                                count1 += 1

                            Case "USPw"
                                'Password utenti 6 Byte/Utente
                                'Max 5 Carartteri + Zero Term
                                For count = 0 To .maxUsers - 1
                                    ' Passwords use the same packed-list layout with a 6-byte
                                    ' window per entry. Every slot is emptied first, so missing
                                    ' users end with an empty password.
                                    .UsersPassword(count) = ""
                                Next

                                If nVoci > .maxUsers Then nVoci = .maxUsers

                                PunatoTastiera = (ptrVoce + lenValori)
                                For count = 0 To (nVoci - 1)
                                    If lenValori > 0 Then
                                        Array.Copy(.memoPar, ptrVoce, valori, 0, 6)
                                        stringValue = ConvertArrayToString(valori)
                                        .UsersPassword(count) = stringValue
                                        ptrVoce += stringValue.Length + 1 'testo terminato con 0
                                        lenValori -= stringValue.Length + 1
                                    End If
                                Next
                                ptrVoce = PunatoTastiera

                                count1 += 1

                            Case "SYSf"
                                'Mask flags notify attivazione notifiche eventi sistema (arrivo messaggio panico, errore linea, ecc)
                                .FlagsNotify = 0
                                Array.Copy(.memoPar, ptrVoce, valori, 0, 4)
                                ' The notification mask is four bytes read in host byte order,
                                ' like the other BitConverter cases.
                                .FlagsNotify = BitConverter.ToUInt32(valori, 0)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "INTn"
                                'Tempo minimo attivazione ingresso per confermare presenza input
                                '2 byte = 0.1 Sec/bit
                                For indice = 0 To 63
                                    ' All 64 on-filter times are cleared. Then one little-endian
                                    ' word per zone is read, zone i from payload bytes 2i and
                                    ' 2i+1. Zones past nLabelZone are not read.
                                    .timFiltraOn(indice) = 0
                                Next

                                If nVoci > nLabelZone Then nVoci = nLabelZone
                                For indice = 0 To (nVoci - 1)
                                    ' For example, zone 1 reads payload bytes 2 and 3, and bytes
                                    ' 2C 01 give 300.
                                    .timFiltraOn(indice) = .memoPar((indice * 2) + ptrVoce) + (.memoPar(((indice * 2) + ptrVoce) + 1) * 256)
                                Next

                                ptrVoce += lenValori

                                count1 += 1

                            Case "INTf"
                                'Tempo minimo disattivazione per assenza Ingresso
                                For indice = 0 To 63
                                    ' Same layout as INTn: 64 slots are cleared, and one word per
                                    ' zone is read, capped at nLabelZone.
                                    .timFiltraOff(indice) = 0
                                Next

                                If nVoci > nLabelZone Then nVoci = nLabelZone

                                For indice = 0 To nVoci - 1
                                    .timFiltraOff(indice) = .memoPar((indice * 2) + ptrVoce) + (.memoPar(((indice * 2) + ptrVoce) + 1) * 256)
                                Next

                                ptrVoce += lenValori

                                count1 += 1

                            Case "WSPt"
                                'Marca Utilizzo sensori
                                '1 Byte 0=STD; 1=Honeywell
                                .MarcaSensori = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "ACDL"
                                ''Tempo Prima verifica Rete
                                ''2 Byte, Verifica rete sec
                                .timFiltraRete = (.memoPar(ptrVoce) + (.memoPar(ptrVoce + 1) * 256))
                                ptrVoce += lenValori

                                count1 += 1

                            Case "BTLO"
                                'Soglia sotto 20 Volt per indicazione batteria carica =  13,300 Volt  Tarabile  4000 (Epromm location 22 e 23) da 00 a FF
                                '1 Byte,
                                .sogliaBattSCarica = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "BTFL"
                                'Soglia batteria morta per batteria completamente scarica = 11 Volt  Tarabile  3900 (Epromm location 24 e 25)  come sopra
                                '1 Byte,
                                .sogliaBattMorta = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "OUTM"
                                'Tipo uscita
                                For indice = 0 To 31
                                    ' Every output defaults to mkOutNormalClosed. Only the first
                                    ' nVoci outputs (at most nlblOut) take a byte from the
                                    ' payload, output i from payload byte i.
                                    .TipoUscite(indice) = .mkOutNormalClosed
                                Next

                                If nVoci > nlblOut Then nVoci = nlblOut

                                For indice = 0 To nVoci - 1
                                    .TipoUscite(indice) = .memoPar(indice + ptrVoce)
                                Next
                                ptrVoce += lenValori

                                count1 += 1

                            Case "OUTT"
                                'Impulso attivazione uscite
                                'Atzzera tutti
                                For indice = 0 To 31
                                    ' Pulse times default to 10 for all 32 outputs before the
                                    ' payload's bytes replace the first nVoci of them.
                                    .timOutImpulse(indice) = 10
                                Next

                                If nVoci > nlblOut Then nVoci = nlblOut

                                For indice = 0 To nVoci - 1
                                    .timOutImpulse(indice) = .memoPar(indice + ptrVoce)
                                Next
                                ptrVoce += lenValori

                                count1 += 1

                            Case "OUTx"
                                'Map Ingressi per ID3
                                'Atzzera tutti
                                For indice = 0 To 95
                                    ' The input map is cleared for 96 entries and takes at most 96
                                    ' bytes, one per entry.
                                    .mapInputForId3(indice) = 0
                                Next

                                If nVoci > 96 Then nVoci = 96

                                For indice = 0 To nVoci - 1
                                    .mapInputForId3(indice) = .memoPar(indice + ptrVoce)
                                Next
                                ptrVoce += lenValori

                                count1 += 1

                            Case "CMMt"
                                'Tempo OFF modulo GSM per Reset hardwere
                                '1 Byte, ten sec
                                .timOffGsm = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "PINN"
                                'PIN SIM
                                'Max 3 bytes piu terminatore
                                .Pin = ""

                                ' The PIN is read through a 4-byte window. It was emptied just
                                ' above, so it is stored only when a payload is present.
                                If lenValori > 0 Then
                                    Array.Copy(.memoPar, ptrVoce, valori, 0, 4)
                                    stringValue = ConvertArrayToString(valori)
                                    .Pin = stringValue
                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "GPap"
                                'Punto di Acesso modulo GPRS APN
                                .AccessPoint = ""

                                '40 Bytes Terminato con 0
                                If lenValori > 0 Then
                                    ' The APN, user name and password all use a 40-byte window and
                                    ' are reset to empty first. An entry whose payload is all
                                    ' zeros therefore clears the stored value.
                                    Array.Copy(.memoPar, ptrVoce, valori, 0, 40)
                                    stringValue = ConvertArrayToString(valori)
                                    .AccessPoint = stringValue
                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "GPun"
                                'Username modulo GPRS
                                .UserNameRete = ""

                                '40 Bytes Terminato con 0
                                If lenValori > 0 Then
                                    Array.Copy(.memoPar, ptrVoce, valori, 0, 40)
                                    stringValue = ConvertArrayToString(valori)
                                    .UserNameRete = stringValue
                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "GPup"
                                'Password modulo GPRS
                                .PasswordRete = ""

                                '40 Bytes Terminato con 0
                                If lenValori > 0 Then
                                    Array.Copy(.memoPar, ptrVoce, valori, 0, 40)
                                    stringValue = ConvertArrayToString(valori)
                                    .PasswordRete = stringValue
                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "GPip"
                                'Ip SERVER
                                '2x40 Bytes Terminato con 0
                                .IpServer(0) = ""
                                ' Both server addresses are emptied first. Each address is kept
                                ' only if it is longer than 2 characters; a shorter text leaves
                                ' its slot empty.
                                .IpServer(1) = ""
                                If lenValori > 0 Then
                                    Array.Copy(.memoPar, ptrVoce, valori, 0, 40)
                                    stringValue = ConvertArrayToString(valori)
                                    If stringValue.Length > 2 Then .IpServer(0) = stringValue

                                    'PERCHE PER LA PROGRAMMAZIONE DA LOCALE VENGA ACCETTATA L'APPLICAZIONE SE ACCETTA IL PACCHETTO IL PUNTO DI PARTENZA DEVE ESSERE VERO
                                    If lenValori > (stringValue.Length + 3) Then
                                        'LA RICHIESTA PER IL SERVER LOCALE CON IP SE RESA NULLA DALL'APPLICAZIONE SE IP VUOTO

                                        Array.Copy(.memoPar, ptrVoce + stringValue.Length + 1, valori, 0, 40)
                                        '+1 = Passo al Byte dopo il Terminatore
                                        stringValue = ConvertArrayToString(valori)
                                        ' The second address is read only when the payload is
                                        ' longer than the first text plus 3 bytes. It starts one
                                        ' byte past the first text's terminator. With a first
                                        ' address of 7 characters, lenValori must be at least 11.
                                        If stringValue.Length > 2 Then .IpServer(1) = stringValue
                                    End If
                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "GPpt"
                                'Port SERVER, 1 Byte identificazione, 1 Byte uguale SOCKDATI
                                '2x4 Bytes Terminato con 0
                                .PortServer(0) = ""
                                ' Ports follow the GPip two-string layout but through 6-byte
                                ' windows, with the same more-than-2-characters rule for each
                                ' port.
                                .PortServer(1) = ""
                                If lenValori > 0 Then
                                    Array.Copy(.memoPar, ptrVoce, valori, 0, 6)
                                    stringValue = ConvertArrayToString(valori)
                                    If stringValue.Length > 2 Then .PortServer(0) = stringValue

                                    'PERCHE PER LA PROGRAMMAZIONE DA LOCALE VENGA ACCETTATA L'APPLICAZIONE SE ACCETTA IL PACCHETTO IL PUNTO DI PARTENZA DEVE ESSERE VERO
                                    If lenValori > (stringValue.Length + 3) Then
                                        Array.Copy(.memoPar, ptrVoce + stringValue.Length + 1, valori, 0, 6)
                                        stringValue = ConvertArrayToString(valori)
                                        If stringValue.Length > 2 Then .PortServer(1) = stringValue
                                    End If

                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "GPRS"
                                'Enable Gprs connect
                                .GprsEnabled = False
                                indice = .memoPar(ptrVoce)
                                ' Only the exact byte &HAA enables GPRS; any other value leaves it
                                ' disabled. indice is reused here as scratch.
                                If indice = &HAA Then .GprsEnabled = True
                                ptrVoce += lenValori

                                count1 += 1

                            Case "SMSn"
                                'Numero Max Sms Inviabili verso server, no oltre
                                .maxSmsToServer = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "SMSt"
                                'Finestra temporale per SMS Max Verso Server Variabile 0 disattivo
                                .windowSmsToServer = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "TIME"
                                'Ultima Volta in cui la periferica si è resa operativa
                                .TimeAndData = ""
                                If lenValori > 0 Then
                                    Try
                                        ' Byte 6 is years after 2000, byte 5 the month, byte 4 the
                                        ' day, byte 0 the hour, byte 1 the minute and byte 2 the
                                        ' second. An
                                        ' impossible date, such as month 0 or 13, makes the
                                        ' constructor throw. The inner Catch then keeps
                                        ' TimeAndData empty, leaves both time labels unchanged and
                                        ' lets parsing go on.
                                        Dim data1 As DateTime = New DateTime(.memoPar(ptrVoce + 6) + 2000, .memoPar(ptrVoce + 5), .memoPar(ptrVoce + 4), .memoPar(ptrVoce), .memoPar(ptrVoce + 1), .memoPar(ptrVoce + 2))
                                        ' Both controls receive DateTime.ToString() of the decoded
                                        ' value, so their text follows the current culture's
                                        ' format. Payload byte 3 is not read.
                                        SetThreadSafeProperty(lblDataTime, Function() lblDataTime.Text, data1.ToString())
                                        SetThreadSafeProperty(txtTime, Function() txtTime.Text, data1.ToString())
                                        .TimeAndData = data1

                                    Catch ex As Exception
                                        lenValori = lenValori

                                    End Try
                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "ID3M"
                                'ID 3 System Command
                                .ID3mode = False
                                ' 170 is &HAA, the same enable marker used by GPRS, GPls and LSpr.
                                ' ID3 mode hides pnlStartx; any other byte leaves ID3mode False
                                ' and shows the panel.
                                If .memoPar(ptrVoce) = 170 Then
                                    .ID3mode = True
                                    'Automaticamente termina la procedura di programmazione che quindi è sottintesa nella procedura ID3
                                    SetThreadSafeProperty(pnlStartx, Function() pnlStartx.Visible, False)
                                Else
                                    SetThreadSafeProperty(pnlStartx, Function() pnlStartx.Visible, True)
                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "CNTO"
                                'Timer massima occupazione coda messaggi verso centrale
                                '1 WORD time HiGH priority
                                '2 WORD time Normal priority 
                                '3 WORD time LOW priority
                                .timQueue(0) = 40
                                .timQueue(1) = 40
                                .timQueue(2) = 20

                                ' Three little-endian words, for high, normal and low priority in
                                ' that order, replace the defaults just set.
                                .timQueue(0) = .memoPar(ptrVoce) + (.memoPar(ptrVoce + 1) * 256)
                                .timQueue(1) = .memoPar(ptrVoce + 2) + (.memoPar(ptrVoce + 3) * 256)
                                .timQueue(2) = .memoPar(ptrVoce + 4) + (.memoPar(ptrVoce + 5) * 256)

                                ptrVoce += lenValori

                                count1 += 1

                            Case "OUTF"
                                'Output Function Mapper Action, 1 Byte, ogni Uscita
                                For indice = 0 To 31
                                    ' All 32 output functions are cleared. Then the payload
                                    ' length, not nVoci, sets how many outputs get a byte, output
                                    ' i from payload byte i.
                                    .outputFunction(indice) = 0
                                Next
                                '1 Byte ogni uscita
                                If lenValori > 0 Then
                                    For indice = 0 To (lenValori - 1)
                                        .outputFunction(indice) = .memoPar(ptrVoce + indice)
                                    Next
                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "BTPW"
                                'Batery power Saving
                                .DutyCicleBatt = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "M485"
                                'Type of device for memory index, OFF = 0, only for Wateress
                                For indice = 0 To (lenValori - 1)
                                    ' The payload length sets how many device types are written,
                                    ' one byte each. Entries past that length keep their previous
                                    ' values.
                                    .TypeDeviceOn485(indice) = 0
                                Next
                                If lenValori > 0 Then
                                    For indice = 0 To (lenValori - 1)
                                        .TypeDeviceOn485(indice) = .memoPar(ptrVoce + indice)
                                    Next
                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "F485"
                                'Select Flags 485
                                If lenValori > 0 Then .Option485 = CType((.memoPar(ptrVoce) + (.memoPar(ptrVoce + 1) * 256)), UShort)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "BTdl"
                                'Tempo Duty Cicle Test Batteria
                                .CycleTestBatt = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "FWnt"
                                'Note revision
                                .NoteVarie(0) = .memoPar(ptrVoce)
                                .NoteVarie(1) = .memoPar(ptrVoce + 1)
                                .NoteVarie(2) = .memoPar(ptrVoce + 2)
                                .NoteVarie(3) = .memoPar(ptrVoce + 3)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "DPdl"
                                'Tempo TimeOut attessa connessione da dispositivo apparentemente Connesso
                                .timWaitConnected = (.memoPar(ptrVoce) + (.memoPar(ptrVoce + 1) * 256))
                                ptrVoce += lenValori

                                count1 += 1

                            Case "GPls"
                                'Enable Listen Gprs connect
                                .enableListen = False
                                ' GPls is enabled only by &HAA. LSpr below starts True and is
                                ' cleared by anything other than &HAA, so for the same byte both
                                ' end with the same truth value.
                                If .memoPar(ptrVoce) = &HAA Then .enableListen = True
                                ptrVoce += lenValori

                                count1 += 1

                            Case "LSpr"
                                'Listen Priority Gprs connect
                                .ListenPriority = True
                                If .memoPar(ptrVoce) <> &HAA Then .ListenPriority = False
                                ptrVoce += lenValori

                                count1 += 1

                            Case "GPpr"
                                'Porte IP LISTEN SERVER
                                .ListenPort(0) = ""
                                .ListenPort(1) = ""
                                If lenValori > 0 Then
                                    ' Listen ports use the same two-string layout and rules as
                                    ' GPpt: 6-byte windows, and each port kept only if longer than
                                    ' 2 characters.
                                    Array.Copy(.memoPar, ptrVoce, valori, 0, 6)
                                    stringValue = ConvertArrayToString(valori)
                                    If stringValue.Length > 2 Then .ListenPort(0) = stringValue

                                    'PERCHE PER LA PROGRAMMAZIONE DA LOCALE VENGA ACCETTATA L'APPLICAZIONE SE ACCETTA IL PACCHETTO IL PUNTO DI PARTENZA DEVE ESSERE VERO
                                    If lenValori > (stringValue.Length + 3) Then
                                        'PERCHE PER LA PROGRAMMAZIONE DA LOCALE VENGA ACCETTATA L'APPLICAZIONE SE ACCETTA IL PACCHETTO IL PUNTO DI PARTENZA DEVE ESSERE VERO
                                        Array.Copy(.memoPar, ptrVoce + stringValue.Length + 1, valori, 0, 6)
                                        stringValue = ConvertArrayToString(valori)
                                        If stringValue.Length > 2 Then .ListenPort(1) = stringValue
                                    End If

                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "GPcn"
                                'Delay prima richiesta Socket server verso centrali
                                .retryCallGprs = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "TCPH"
                                'TCPIP , Indirizzo IP Host
                                '2x16 Bytes Terminato con 0
                                .IpLANHost = ""
                                ' The LAN host address comes from a 16-byte window and is kept
                                ' only if longer than 6 characters. A 7-character text is stored;
                                ' a 5-character one leaves IpLANHost empty. TCPD, TCPG and TCPM
                                ' below apply the same rule.
                                If lenValori > 0 Then
                                    Array.Copy(.memoPar, ptrVoce, valori, 0, 16)
                                    stringValue = ConvertArrayToString(valori)
                                    If stringValue.Length > 6 Then .IpLANHost = stringValue
                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "TCPD"
                                'TCPIP , Indirizzo IP DNS server
                                '2x16 Bytes Terminato con 0
                                .IpLANDns = ""
                                If lenValori > 0 Then
                                    Array.Copy(.memoPar, ptrVoce, valori, 0, 16)
                                    stringValue = ConvertArrayToString(valori)
                                    If stringValue.Length > 6 Then .IpLANDns = stringValue
                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "TCPG"
                                'TCPIP , Indirizzo IP GateWay
                                '2x16 Bytes Terminato con 0
                                .IpLANGateway = ""
                                If lenValori > 0 Then
                                    Array.Copy(.memoPar, ptrVoce, valori, 0, 16)
                                    stringValue = ConvertArrayToString(valori)
                                    If stringValue.Length > 6 Then .IpLANGateway = stringValue
                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "TCPM"
                                'TCPIP , Indirizzo IP NetMask
                                '2x16 Bytes Terminato con 0
                                .IpLANMask = ""
                                If lenValori > 0 Then
                                    Array.Copy(.memoPar, ptrVoce, valori, 0, 16)
                                    stringValue = ConvertArrayToString(valori)
                                    If stringValue.Length > 6 Then .IpLANMask = stringValue
                                End If
                                ptrVoce += lenValori

                                count1 += 1


                            Case "WRKm"
                                'Work Modality
                                'System Mode selection
                                .SelectVector = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "ALsm"
                                'Transmit polling
                                'System Mode selection
                                .TxDiagnostiche = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "TCbt"
                                'Timer cicli controllo batteria antifurto
                                .RadioFaro(0) = (.memoPar(ptrVoce) + (.memoPar(ptrVoce + 1) * 256))
                                ' RadioFaro takes three little-endian words, from payload offsets
                                ' 0, 2 and 4.
                                .RadioFaro(1) = (.memoPar(ptrVoce + 2) + (.memoPar(ptrVoce + 3) * 256))
                                .RadioFaro(2) = (.memoPar(ptrVoce + 4) + (.memoPar(ptrVoce + 5) * 256))

                                ptrVoce += lenValori

                                count1 += 1

                            Case "INMd"
                                'Input Modality
                                'System Mode selection
                                nThread = nLabelZone
                                ' The expected payload length is nLabelZone bytes, or 16 when
                                ' Tipo4G is set. 4G mode here therefore depends on a VERS entry,
                                ' or an earlier call, having set it.
                                If Tipo4G Then nThread = 16 'Solo 16

                                For indice = 0 To 63
                                    .InputMode(indice) = 0
                                Next

                                'DA ALCUNE RELEASE DI PRODUZIONE RIMANE SQUILIBRIO TRA GRANDEZZA DI QUESTO CAMPO E IL FILTRO DI RIEMPIMENTO
                                'IL FILTRO DI RIEMPINMENTO FOSSE MAGGIORE E ARRIVA A PRENDERE CAMPI DOPO LUNGHI
                                'VERIFICO MATCH PER SICUREZZA
                                If lenValori = nThread Then
                                    ' All 64 modes were just cleared. A payload whose length
                                    ' differs from the expected count therefore leaves every input
                                    ' mode at 0, while the cursor still skips the payload. On a
                                    ' match, input i takes payload byte i.
                                    For indice = 0 To (lenValori - 1)
                                        .InputMode(indice) = .memoPar(ptrVoce + indice)
                                    Next
                                End If

                                ptrVoce += lenValori

                                count1 += 1

                            Case "INFn"
                                'Input Function
                                nThread = nLabelZone
                                ' Same rule as INMd: the payload must be exactly nLabelZone bytes,
                                ' or 16 in 4G mode, or every input function stays 0.
                                If Tipo4G Then nThread = 16 'Solo 16

                                For indice = 0 To 63
                                    .InputFunction(indice) = 0
                                Next

                                'DA ALCUNE RELEASE DI PRODUZIONE RIMANE SQUILIBRIO TRA GRANDEZZA DI QUESTO CAMPO E IL FILTRO DI RIEMPIMENTO
                                'IL FILTRO DI RIEMPINMENTO FOSSE MAGGIORE E ARRIVA A PRENDERE CAMPI DOPO LUNGHI
                                'VERIFICO MATCH PER SICUREZZA
                                If lenValori = nThread Then
                                    For indice = 0 To (lenValori - 1)
                                        .InputFunction(indice) = .memoPar(ptrVoce + indice)
                                    Next
                                End If

                                ptrVoce += lenValori

                                count1 += 1

                            Case "IN&&"
                                '&& NON GENERA ERRORE PER LA VOCE PARAMETRO 
                                'Ingressi And Mask funzione AND
                                nThread = nLabelZone
                                ' In 4G mode the AND mask expects nlblOut bytes, rather than the
                                ' 16 used by INMd and INFn; otherwise it expects nLabelZone.
                                If Tipo4G Then nThread = nlblOut

                                For indice = 0 To 63
                                    .InputAnded(indice) = 0
                                Next

                                'DA ALCUNE RELEASE DI PRODUZIONE RIMANE SQUILIBRIO TRA GRANDEZZA DI QUESTO CAMPO E IL FILTRO DI RIEMPIMENTO
                                'IL FILTRO DI RIEMPINMENTO FOSSE MAGGIORE E ARRIVA A PRENDERE CAMPI DOPO LUNGHI
                                'VERIFICO MATCH PER SICUREZZA
                                If lenValori = nThread Then
                                    For indice = 0 To (lenValori - 1)
                                        .InputAnded(indice) = .memoPar(ptrVoce + indice)
                                    Next
                                End If

                                ptrVoce += lenValori

                                count1 += 1

                            Case "INFg"
                                'Input Flags
                                nThread = 128
                                ' Flags are words, so the default length is 128 bytes for 64
                                ' inputs, and nLabelZone bytes in 4G mode. InputFlags is not
                                ' cleared beforehand, so a length mismatch keeps the flags from
                                ' before.
                                If Tipo4G Then nThread = nLabelZone 'Solo Ingressi AUX

                                If lenValori = nThread Then
                                    ' count is reused as a byte cursor, two bytes per input. For
                                    ' 128 bytes the loop stores 128 \ 2 = 64 words, with input 1
                                    ' from payload bytes 2 and 3.
                                    count = ptrVoce
                                    For indice = 0 To ((lenValori \ 2) - 1)
                                        .InputFlags(indice) = .memoPar(count) + (.memoPar(count + 1) * 256)
                                        count = (count + 2)
                                    Next
                                End If

                                ptrVoce += lenValori

                                count1 += 1

                            Case "INNm"
                                'Nomi sensori

                                For indice = 0 To (.maxSensor - 1)
                                    ' All maxSensor zone names are cleared. Then up to nVoci
                                    ' zero-terminated names are read through 17-byte windows, as
                                    ' in USNm.
                                    .ZoneName(indice) = ""
                                Next

                                PunatoTastiera = (ptrVoce + lenValori)
                                For count = 0 To nVoci - 1
                                    If lenValori > 0 Then
                                        Array.Copy(.memoPar, ptrVoce, valori, 0, 17)
                                        stringValue = ConvertArrayToString(valori)
                                        .ZoneName(count) = stringValue
                                        ptrVoce += stringValue.Length + 1 'testo terminato con 0
                                        lenValori -= stringValue.Length + 1
                                    End If
                                Next
                                ptrVoce = PunatoTastiera

                                count1 += 1

                            Case "AMAs"
                                'AttivazioneAllarmi Master o Slave
                                .SystemState = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "AMEn"
                                'Auto Mask Enable
                                If lenValori > 0 Then
                                    Dim lValori(3) As Byte
                                    Array.Copy(.memoPar, ptrVoce, lValori, 0, 4)
                                    .timEntry = BitConverter.ToUInt32(lValori, 0)
                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "AMEx"
                                'Auto Mask Exit
                                If lenValori > 0 Then
                                    Dim lValori(3) As Byte
                                    Array.Copy(.memoPar, ptrVoce, lValori, 0, 4)
                                    .timExit = BitConverter.ToUInt32(lValori, 0)
                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "ARMk"
                                'Area Maskere
                                'Arrray da 192 Byte = 3 Gruppi * 64 Ingressi (12 Byte/Word, 8 ingressi/byte, lo 0 della word corrisponde allo 0 byte, il 12 corrispondente al 4 byte
                                If lenValori = 192 Then
                                    ' Only a 192-byte payload is applied. Bytes 0 to 63 go to area
                                    ' A, 64 to 127 to area B and 128 to 191 to area C, one byte
                                    ' per input, with indice running on across the three loops.
                                    ' Any other length leaves the three masks as they were.
                                    indice = 0
                                    'area A   
                                    For count = 0 To 63
                                        .maskAreaA(count) = .memoPar(ptrVoce + indice)
                                        indice += 1
                                    Next

                                    'area B   
                                    For count = 0 To 63
                                        .maskAreaB(count) = .memoPar(ptrVoce + indice)
                                        indice += 1
                                    Next

                                    'area C   
                                    For count = 0 To 63
                                        .maskAreaC(count) = .memoPar(ptrVoce + indice)
                                        indice += 1
                                    Next

                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "ALMt"
                                'Tempo sirena antritpomazione
                                .timSirena = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "ALMp"
                                'Tempo PAUSA  minimo tra allarmi SUCCESSIVI ' IN DECINE SECONDI O centinia ( 3 2 1 0)
                                .timPausa = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "ALMc"
                                'Numero cicli allarmi SUCCESSIVI dallo stesso ingresso: valore MAX 16 cicli0=16cicli; da 1 a 15; non può essere zero
                                .Cicli = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "TPMd"
                                'Modo Tamper negativo
                                .TamperMode = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "TPFg"
                                'Flags TAMPER attivaz Sirena ed Inviozvoci
                                .TamperFlag = (.memoPar(ptrVoce) + (.memoPar(ptrVoce + 1) * 256))
                                ptrVoce += lenValori

                                count1 += 1

                            Case "SNBl"
                                'SIRENA Bloccata
                                .Buzzer = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "SNSl"
                                'Sirena Sotto Allarme
                                .Sirena = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "WSTy"
                                'WireLess Type
                                '88 Byte = 1 Byte per tipologia di sensore * sensori massimi
                                If lenValori = 88 Then
                                    ' Exactly 88 bytes are required, one per sensor; any other
                                    ' length leaves WirelessType unchanged. WSMo follows the same
                                    ' rule for WirelessModel.
                                    For indice = 0 To (88 - 1)
                                        .WirelessType(indice) = .memoPar(ptrVoce + indice)

                                    Next
                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "WSMo"
                                'WireLess Model
                                '88 Byte = 1 Byte per tipologia di sensore * sensori massimi
                                If lenValori = 88 Then
                                    For indice = 0 To (88 - 1)
                                        .WirelessModel(indice) = .memoPar(ptrVoce + indice)
                                    Next
                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "WSLk"
                                'Wireless Lin k
                                '440 = 1 Identificativo ID3 Sensore + 1 Byte Real Link + 1 Min Link + 1 Link Allarm + 1 ChildTurnOn per Sensore MAX
                                lenVoce = 0
                                ' 440 bytes are 88 sensors of 5 bytes each, copied in order to b1
                                ' through b5. lenVoce is reused as the running offset, so sensor 2
                                ' starts at payload byte 10. Other lengths leave WirelessLink
                                ' unchanged.
                                If lenValori = 440 Then
                                    For indice = 0 To (88 - 1)
                                        .WirelessLink(indice).b1 = .memoPar(ptrVoce + lenVoce)
                                        .WirelessLink(indice).b2 = .memoPar(ptrVoce + lenVoce + 1)
                                        .WirelessLink(indice).b3 = .memoPar(ptrVoce + lenVoce + 2)
                                        .WirelessLink(indice).b4 = .memoPar(ptrVoce + lenVoce + 3)
                                        .WirelessLink(indice).b5 = .memoPar(ptrVoce + lenVoce + 4)
                                        lenVoce += 5
                                    Next
                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "WSBt"
                                'Wireless Battery 1 Byte per ZONA  LIVELLO BATTERIA  000-0FE = PERCENTUALE 0-100 / FF= non applicabile  / 8XX=  BATTERIA SCARICA volt = (XXX * 14.4) / 4095
                                If lenValori = nLabelZone Then
                                    ' This applies only when the payload length equals nLabelZone.
                                    ' The loop then copies payload bytes 0 to 63 into the 64
                                    ' battery slots.
                                    For indice = 0 To 63
                                        .WirelessBattery(indice) = .memoPar(ptrVoce + indice)
                                    Next
                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "INAc"
                                'INput ALarm Connect, ID3 Numero Telefonico
                                Dim nContact As Integer = 63
                                nThread = 128
                                ' Default mode expects 128 bytes and fills 64 contact words
                                ' (indices 0 to 63). 4G mode expects nlblOut bytes and fills 16
                                ' (indices 0 to 15).
                                If Tipo4G Then nThread = nlblOut : nContact = 15
                                If lenValori = nThread Then
                                    count = 0
                                    For indice = 0 To nContact
                                        ' Contact i is a little-endian word read at payload offset
                                        ' 2i. For example, bytes 34 12 give &H1234.
                                        .ContactId(indice) = .memoPar(ptrVoce + count) + (.memoPar(ptrVoce + count + 1) * 256)
                                        count += 2
                                    Next
                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "SMUt"
                                'SMS User anagrafica
                                '8 utenti * 25 zero terminator strings
                                For count = 0 To 7
                                    ' All 8 SMS phone slots are emptied and nVoci is capped at 8.
                                    ' Numbers are then read through 25-byte windows from a packed
                                    ' zero-terminated list, as in TELc.
                                    .UserSmsPhone(count) = ""
                                Next

                                If nVoci > 8 Then nVoci = 8

                                PunatoTastiera = (ptrVoce + lenValori)
                                For count = 0 To (nVoci - 1)
                                    If lenValori > 0 Then
                                        Array.Copy(.memoPar, ptrVoce, valori, 0, 25)
                                        stringValue = ConvertArrayToString(valori)
                                        .UserSmsPhone(count) = stringValue
                                        ptrVoce += stringValue.Length + 1 'testo terminato con 0
                                        lenValori -= stringValue.Length + 1
                                    End If
                                Next
                                ptrVoce = PunatoTastiera

                                count1 += 1

                            Case "SMUf"
                                'Flags SMS User ciascun utente
                                '8 utenti * 4 Byte
                                For indice = 0 To 7
                                    ' The 8 user flag words are cleared. They are filled only when
                                    ' the payload length equals nlblOut. Each is 4 bytes in host
                                    ' byte order, user i from payload bytes 4i to 4i+3, so 32
                                    ' bytes are read in all.
                                    .flagUserSms(indice) = 0
                                Next

                                If lenValori = nlblOut Then
                                    count = ptrVoce
                                    Dim lValori(3) As Byte
                                    For indice = 0 To 7
                                        Array.Copy(.memoPar, count, lValori, 0, 4)
                                        .flagUserSms(indice) = BitConverter.ToUInt32(lValori, 0)
                                        count += 4
                                    Next
                                End If

                                ptrVoce += lenValori

                                count1 += 1

                            Case "SMU4"
                                'Numeri SMS 2 ore
                                .MaxSmsUsers4H = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "SMU2"
                                'Numeri SMS 24 ore
                                .MaxSmsUsers24H = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "SMU3"
                                'Numeri SMS 30 giorni
                                .MaxSmsUsers30G = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "SMcn"
                                'SMS creadito
                                'Numero di controllo saldo

                                If lenValori > 0 Then
                                    ' The balance-check number is read through a 25-byte window.
                                    ' CreditPhone is not cleared first, so it keeps its value
                                    ' unless a payload is present. SMct below does the same for
                                    ' CreditText.
                                    Array.Copy(.memoPar, ptrVoce, valori, 0, 25)
                                    stringValue = ConvertArrayToString(valori)
                                    .CreditPhone = stringValue
                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "SMct"
                                'SMS creadito
                                '25 Car Terminated

                                If lenValori > 0 Then
                                    Array.Copy(.memoPar, ptrVoce, valori, 0, 25)
                                    stringValue = ConvertArrayToString(valori)
                                    .CreditText = stringValue
                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "SMcd"
                                'SMS tempo proroga Controllo Credito
                                .CreditInterval = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "WSID"
                                'recV Wireless ID
                                'max 15 lID, 4 char (WORD 32)
                                count = ptrVoce
                                Dim lID(3) As Byte
                                ' There is one 4-byte ID per item, nVoci of them, read in host
                                ' byte order with count as the byte cursor. The cursor then moves
                                ' by the payload length, not by 4 * nVoci.
                                For indice = 0 To nVoci - 1
                                    Array.Copy(.memoPar, count, lID, 0, 4)
                                    .IDWireless(indice) = BitConverter.ToUInt32(lID, 0)
                                    count += 4
                                Next

                                ptrVoce += lenValori

                                count1 += 1

                            Case "INtg"
                                'Multi-Input Switch
                                .FrequencySwitch = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "THPw"
                                'Password Instalattore ripristino sistema
                                '7 Caratteri + zero terminator
                                If lenValori > 0 Then
                                    ' The installer password is taken from a 7-byte window.
                                    Array.Copy(.memoPar, ptrVoce, valori, 0, 7)
                                    stringValue = ConvertArrayToString(valori)
                                    .InstallPassword = stringValue
                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "THFg"
                                'Flags funzioni Auto riparazione indirizzi
                                count = ptrVoce
                                Dim lValori(3) As Byte
                                Array.Copy(.memoPar, count, lValori, 0, 4)
                                .InstallFlag = BitConverter.ToUInt32(lValori, 0)
                                count += 4
                                ptrVoce += lenValori

                                count1 += 1

                            Case "VXUt"
                                'Rubrica Telefonica per chiamate vocali
                                PunatoTastiera = (ptrVoce + lenValori)
                                ' Voice phone numbers use the packed zero-terminated layout with
                                ' 25-byte windows. The slots are not cleared first, so slots past
                                ' the received count keep older numbers.
                                For count = 0 To (nVoci - 1)
                                    If lenValori > 0 Then
                                        Array.Copy(.memoPar, ptrVoce, valori, 0, 25)
                                        stringValue = ConvertArrayToString(valori)
                                        .UserVoicePhone(count) = stringValue
                                        ptrVoce += stringValue.Length + 1 'testo terminato con 0
                                        lenValori -= stringValue.Length + 1
                                    End If
                                Next
                                ptrVoce = PunatoTastiera

                                count1 += 1

                            Case "VXCE"
                                'Numeri Telefonici chiamate vocali profilo di Configurazione e gruppo di utenze Enable
                                .UserVoiceFlag = &H0
                                count = ptrVoce
                                Dim lValori(3) As Byte
                                ' The voice enable flags are four bytes read in host byte order.
                                Array.Copy(.memoPar, count, lValori, 0, 4)
                                .UserVoiceFlag = BitConverter.ToUInt32(lValori, 0)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "VXtr"
                                'Numeri Telefonici chiamate Vocali
                                .NumRetryVoice = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "VXrp"
                                'Tempo Ripetizione Chiamata vocale
                                '1 Byte Tempo in 30 sec, max 127 Secondi
                                .NumRepeatMsg = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "VXMS"
                                'Testo Messaggio vocale
                                '64 Char + 1
                                If lenValori > 0 Then
                                    ' The voice message text comes from a 65-byte window, the
                                    ' largest copy into valori.
                                    Array.Copy(.memoPar, ptrVoce, valori, 0, 65)
                                    stringValue = ConvertArrayToString(valori)
                                    .TextMsgVoice = stringValue
                                End If
                                ptrVoce += lenValori

                                count1 += 1

                            Case "VXum"
                                'Messaggi Personalizzati 40Char Terminated  * 64
                                'memoPar(20xxx) 0x7FFF 500 Bytes
                                'Blanck tutti
                                PunatoTastiera = (ptrVoce + lenValori)
                                ' All 64 user messages are set to a single space before the list
                                ' is read. nVoci is capped at 64, and each message is read through
                                ' a 40-byte window.
                                For nMsg As Integer = 0 To 63
                                    .TextUserMessage(nMsg) = " "
                                Next

                                If nVoci > 64 Then nVoci = 64

                                For count = 0 To (nVoci - 1)
                                    If lenValori > 0 Then
                                        Array.Copy(.memoPar, ptrVoce, valori, 0, 40)
                                        stringValue = ConvertArrayToString(valori)
                                        ' Messages are stored from slot lenVoce onwards, lenVoce
                                        ' being the byte read from this entry's header. With
                                        ' lenVoce 0, the first message lands in slot 0.
                                        .TextUserMessage(lenVoce + count) = stringValue
                                        ptrVoce += stringValue.Length + 1 'testo terminato con 0
                                        lenValori -= stringValue.Length + 1
                                    End If
                                Next
                                ptrVoce = PunatoTastiera

                                count1 += 1

                            Case "CMMd"
                                'Attesa ID3 Read, ID3 handshake (sec)
                                .waitCMMd = .memoPar(ptrVoce)
                                ptrVoce += lenValori

                                count1 += 1

                            Case "ITid"
                                'Interval time ID_se ID3 è attivo (valore per 15 volte al secondo)
                                '2 Byte, 0,1 Sec / Val
                                .Code_ITid = (.memoPar(ptrVoce) + (.memoPar(ptrVoce + 1) * 256))
                                ' This case and the IT cases below each take one little-endian
                                ' word from the first two payload bytes and skip the rest.
                                ptrVoce += lenValori

                                count1 += 1

                            Case "ITen"
                                'Abilita se diverso da 0
                                .Enable_ITen = (.memoPar(ptrVoce) + (.memoPar(ptrVoce + 1) * 256))
                                ptrVoce += lenValori

                                count1 += 1

                            Case "ITmd"
                                'MSG_DoorBell se ITmd if DO...Data (array: [byte WORD rilevatore(0-119) + WORD data_ITmd)
                                .Msg_ITmd = (.memoPar(ptrVoce) + (.memoPar(ptrVoce + 1) * 256))
                                ptrVoce += lenValori

                                count1 += 1

                            Case "ITmz"
                                'differenziata su ciascuna ZONA (array: [byte WORD rilevatore(0-119) + WORD data_ITmz)
                                .Mask_ITmz = (.memoPar(ptrVoce) + (.memoPar(ptrVoce + 1) * 256))
                                ptrVoce += lenValori

                                count1 += 1

                            Case "ITcz"
                                'Word temporizzatore decrementale con apici Startup
                                'Memoria_parametri_0x00FD_0x00FF Word uguale a x*15HZ=se 1 Sec, =15; se 12 sec =12 15HZ =180 =12sec
                                .count_ITcz = (.memoPar(ptrVoce) + (.memoPar(ptrVoce + 1) * 256))
                                ptrVoce += lenValori

                                count1 += 1

                            Case Else
                                ' An unknown tag is skipped by its payload length, so later
                                ' entries are still decoded, but the result becomes False.
                                ptrVoce += lenValori
                                count1 += 1
                                doVoci = False

                        End Select

                        ' Continue Do goes straight to the Loop While test, so the noValue lines
                        ' run only when reached through GoTo.
                        Continue Do
noValue:
                        voce = voce
                        ' Counts an entry with an empty payload. Its header has already been
                        ' stepped over, so the loop test follows.
                        newRec += 1

                    Loop While ptrVoce < lenMemo

                Catch ex As Exception
                    ' On any exception, decoding stops. Fields written so far keep their values,
                    ' and the caller gets False.
                    doVoci = False

                End Try

                ' True only when the block was non-empty, every non-empty entry had a known tag,
                ' and nothing threw.
                Return doVoci
            End With
        End SyncLock
    End Function

 
End Class
