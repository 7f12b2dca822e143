Partial Public Class formBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the control or controls for the four-character tag strTarget into ParUP, compares the
    ''' result with the copy in ParDOWN, and when they differ encodes the new value into bufValue.
    ''' On True, stix is the first item index, nit the item count and lng the payload length in
    ''' bytes. On False nothing should be uploaded, but ParUP may already hold the edited value, and
    ''' stix, nit, lng or bufValue may have been partly written.
    ''' </summary>
    Private Function CheckDV(ByRef ix As Integer, ByRef stix As Byte, ByRef nit As Byte, ByRef bufValue() As Byte, ByRef lng As Integer, ByVal strTarget As String) As Boolean
        ' fUp becomes the return value. Each Case sets it True only when the edited value differs
        ' from the copy in ParDOWN, and the payload is then written into bufValue. Any exception
        ' in the payload step reaches the outer catch, which sets it back to False. So a True
        ' result always comes with stix, nit, bufValue and lng filled in by the tag that matched.
        Dim fUp As Boolean = False
        ' forced starts False, and no statement in this function assigns it again. Each "Or
        ' forced" term below therefore takes its result from the comparison with ParDOWN alone,
        ' and the payload is built only when a value really changed.
        Dim forced As Boolean = False
        Dim i As Integer
        ' buffer is a scratch array. Every tag that uses it replaces it with the array returned by
        ' GetBytes, or with a new array of its own. Its first size of 1001 bytes therefore never
        ' limits the length of a payload.
        Dim buffer() As Byte = New Byte(1000) {}
        ' j is the write index into bufValue, and inside the packing loops it is also the For
        ' counter. After a loop ends, VB leaves the counter one past the last index, and the
        ' packing code relies on that to place each zero terminator.
        Dim j As Integer = 0
        ' i1 is the running offset where the next packed string or word starts in bufValue. In the
        ' Do loops of USFg and SMUf it counts the four bytes of one word instead.
        Dim i1 As Integer = 0
        ' j1 is the read index into buffer while a string is copied out byte by byte. USFg reuses
        ' it as the output offset of its 4-byte words, and the single-string tags use it as the
        ' clipped string length.
        Dim j1 As Integer = 0

        ' gstrtarget is set before any control is read, so it still names this tag if a conversion
        ' below throws.
        gstrtarget = strTarget
        If gstrtarget = "ID3M" Then
            j1 = j1
        End If
        j1 = j1
        ' Inside this With block, every member that starts with a dot belongs to ParUP. Each tag
        ' first copies the form values into ParUP and then compares them with ParDOWN, which this
        ' function only reads. Because of that, ParUP holds the edited value even when nothing is
        ' uploaded.
        With ParUP
            ' This Try wraps the whole Select, so one bad entry in any text box ends only the
            ' current tag. The caller then sees False for that tag instead of an exception.
            Try

                ' A tag with no matching Case leaves fUp False.
                Select Case strTarget
                    ' TELc packs the central station phone numbers as zero-terminated ASCII
                    ' strings into one payload. Its nit is nTelServer, so the device receives that
                    ' many strings in order.
                    Case "TELc"
                        .TelefoniCentrale(0) = InvokeGet(txtPhone1, Function(tb As TextBox) tb.Text)
                        .TelefoniCentrale(1) = InvokeGet(txtPhone2, Function(tb As TextBox) tb.Text)
                        .TelefoniCentrale(2) = InvokeGet(txtPhone3, Function(tb As TextBox) tb.Text)
                        .TelefoniCentrale(3) = InvokeGet(txtPhone4, Function(tb As TextBox) tb.Text)

                        ' Only the first nTelServer numbers are compared and packed, although all
                        ' four boxes are read above.
                        For i = 0 To .nTelServer - 1
                            ' Numbers are compared as strings, so a change in spacing or leading
                            ' zeros counts as a change. The loop stops at the first slot that
                            ' differs.
                            If .TelefoniCentrale(i) <> ParDOWN.TelefoniCentrale(i) Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        If fUp Or forced Then
                            ' CByte raises when nTelServer is above 255. The catch then returns
                            ' False before any byte is cleared.
                            stix = 0 : nit = CByte(.nTelServer)
                            ' Indexes 0 to 500 are cleared, so the caller's bufValue must hold at
                            ' least 501 bytes or this raises and the catch returns False.
                            For i = 0 To 500
                                bufValue(i) = 0
                            Next
                            ' Both cursors start at zero, so the first number is always written at
                            ' index 0 of the caller's buffer.
                            j = 0
                            i1 = 0

                            ' Phone numbers are packed back to back, each as its ASCII bytes
                            ' followed by a zero byte. For example, "123" and "45" give 31 32 33
                            ' 00 34 35 00 with lng 7. An empty number takes a single zero byte.
                            For k = 0 To .nTelServer - 1
                                j1 = 0
                                ' Encoding.ASCII replaces every character outside the ASCII range
                                ' with a question mark. Each ordinary character still gives
                                ' exactly one byte, so buffer.Length matches the text length that
                                ' the copy loop uses.
                                buffer = System.Text.Encoding.ASCII.GetBytes(.TelefoniCentrale(k))
                                ' When a For loop ends, VB leaves j one past the upper bound,
                                ' which is the slot right after the text where the terminator
                                ' goes. With an empty string the body never runs and j stays at
                                ' i1.
                                For j = i1 To i1 + .TelefoniCentrale(k).Length - 1
                                    ' j1 walks buffer from its first byte while j walks bufValue
                                    ' from offset i1. For example, the second number of the
                                    ' example above is copied from buffer(0) and buffer(1) into
                                    ' bufValue(4) and bufValue(5).
                                    bufValue(j) = buffer(j1)
                                    j1 += 1
                                Next
                                ' When the number is empty, j equals i1 here, so the number's
                                ' single zero byte goes at its own start offset.
                                bufValue(j) = 0
                                ' lng holds the length of one item here and is overwritten with
                                ' the total after the loop.
                                lng = buffer.Length + 1
                                ' i1 moves past the text and its terminator. With "123" it goes
                                ' from 0 to 4, which is where the next number begins.
                                i1 += lng
                            Next
                            ' After the loop, i1 is the total packed length. With the two numbers
                            ' "123" and "45", lng is 4 plus 3, which is 7.
                            lng = i1
                        End If
                    Case "TELF"
                        ' All four channel flags are reset for every slot, and only slot 0's SMS
                        ' flag is taken from the form. bufVal only ever receives mkTxSms.
                        For i = 0 To 3
                            ' The loop covers slots 0 to 3 whatever nTelServer is, so the four
                            ' flag arrays must hold at least four entries. With fewer entries the
                            ' index raises and the catch returns False.
                            .fTxDati(i) = False
                            .fTxSms(i) = False
                            .fTxFonia(i) = False
                            .fTxFax(i) = False
                        Next
                        ' One flag byte per server. bufVal has 7 bytes, so an nTelServer above 7
                        ' raises in the copy below, and the catch returns False.
                        Dim bufVal(6) As Byte
                        ' Only one check box feeds the whole payload. Left unticked, every server
                        ' byte goes out as zero.
                        If InvokeGet(chkSms1, Function(tb As CheckBox) tb.Checked) Then
                            ' The SMS bit is ORed into the first server's byte. The matching flag
                            ' in ParUP is set as well, so the comparison below sees the change.
                            bufVal(0) = bufVal(0) Or .mkTxSms
                            .fTxSms(0) = True
                        End If
                        ' After the reset above, every flag in ParUP is False except possibly
                        ' fTxSms(0). A data, voice or fax flag still True in ParDOWN therefore
                        ' counts as a change, and the upload sends zero for that slot.
                        For i = 0 To .nTelServer - 1
                            If .fTxDati(i) <> ParDOWN.fTxDati(i) Or .fTxSms(i) <> ParDOWN.fTxSms(i) Or .fTxFonia(i) <> ParDOWN.fTxFonia(i) Or .fTxFax(i) <> ParDOWN.fTxFax(i) Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        If fUp Or forced Then
                            ' The payload is one byte per server, with nit and lng both equal to
                            ' nTelServer. Only the first nTelServer bytes of bufVal are copied
                            ' out.
                            stix = 0 : nit = CByte(.nTelServer)
                            ' The copy stops at nTelServer minus 1. With one server, only
                            ' bufValue(0) is written, and the rest of the caller's buffer is left
                            ' as it was.
                            For i = 0 To .nTelServer - 1
                                bufValue(i) = bufVal(i)
                            Next
                            lng = .nTelServer
                        End If
                    Case "PCD3"
                        ' An empty code box skips the tag entirely, so the device keeps its code.
                        If CStr(InvokeGet(txtCodice, Function(tb As TextBox) tb.Text)) = "" Then Exit Select
                        ' The text is converted implicitly into the type of CodicePeriferica.
                        ' Non-numeric text raises here and the catch returns False, while empty
                        ' text never gets this far because of the check above.
                        .CodicePeriferica = InvokeGet(txtCodice, Function(tb As TextBox) tb.Text)
                        ' The comparison is numeric. An entry such as "007" therefore matches a
                        ' stored 7, and nothing is uploaded.
                        If .CodicePeriferica <> ParDOWN.CodicePeriferica Or forced Then
                            stix = 0 : nit = 1
                            ' BitConverter writes bytes in machine order, low byte first on x86
                            ' and x64 Windows. lng is fixed at 4.
                            buffer = BitConverter.GetBytes(.CodicePeriferica)
                            ' The copy takes as many bytes as GetBytes returns for the type of
                            ' CodicePeriferica, so bufValue must hold at least that many.
                            For i = 0 To buffer.Length - 1
                                bufValue(i) = buffer(i)
                            Next
                            lng = 4
                            fUp = True
                        End If
                    Case "ASTO"
                        ' The text is taken as it stands, with no trimming, before the byte
                        ' conversion below.
                        Dim sX As String = InvokeGet(txtWaitGsmResponse, Function(tb As TextBox) tb.Text)
                        ' CByte raises for empty or non-numeric text and for values outside 0 to
                        ' 255, and it rounds fractions to even ("12.5" gives 12). The catch then
                        ' returns False.
                        .timWaitResponce = CByte(sX)
                        ' A change of the timeout from 22 to 30 gives the payload 1E with lng 1.
                        If .timWaitResponce <> ParDOWN.timWaitResponce Or forced Then
                            stix = 0 : nit = 1
                            ' The timeout is sent as a single byte, so the range is the 0 to 255
                            ' that CByte has already enforced.
                            bufValue(0) = .timWaitResponce
                            lng = 1
                            fUp = True
                        End If
                    Case "RPTO"
                        ' The entry is integer-divided by 100, so 8000 becomes 80. Anything below
                        ' 5000 gives less than 50 and is replaced by 70.
                        .timWaitRetry = CUShort(CInt(InvokeGet(txtRPTO, Function(tb As TextBox) tb.Text)) \ 100)
                        ' The floor of 50 is tested after the division. An entry of 4999 gives 49
                        ' and is stored as 70, while 5000 gives 50 and is kept. A corrected value
                        ' such as 70 is also what the comparison with ParDOWN sees.
                        If .timWaitRetry < 50 Then .timWaitRetry = 70
                        ' CInt raises for empty or non-numeric text before this point, so only a
                        ' numeric entry reaches the comparison.
                        If .timWaitRetry <> ParDOWN.timWaitRetry Or forced Then
                            stix = 0 : nit = 1
                            ' Sent as a 16-bit little-endian word, so 80 goes out as 50 00 hex.
                            Dim i16 As Integer = .timWaitRetry
                            ' The low byte comes first. With the default 70, the two bytes are 46
                            ' and 00 in hex.
                            bufValue(0) = CByte(i16 Mod 256)
                            bufValue(1) = CByte(i16 \ 256)
                            lng = 2
                            fUp = True
                        End If
                    Case "DTTO"
                        ' The LAN maximum is read as a 16-bit signed number. Text outside -32768
                        ' to 32767, or text that is not numeric, raises and ends the tag.
                        .timMaxConnection(0) = CShort(InvokeGet(txtMaxLanData, Function(tb As TextBox) tb.Text))
                        ' The GPRS maximum starts as the plain entry. It is scaled and flagged
                        ' below only when a GPRS keep-alive is set.
                        Dim maxTimeDataIp As UInteger = CShort(InvokeGet(txtMaxGprsData, Function(tb As TextBox) tb.Text))
                        ' With a GPRS keep-alive set, the GPRS maximum is multiplied by 360 and
                        ' then 32768 is added, which sets bit 15 above the scaled time. For
                        ' example, 5 gives 1800 + 32768 = 34568, sent as 08 87 hex. Entries above
                        ' 91 pass 65535 (92 × 360 + 32768 = 65888), so a byte conversion below
                        ' raises and the catch returns False.
                        If CShort(GetThreadSafeProperty(txtGprsKeepAlive, Function() txtGprsKeepAlive.Text)) > 0 Then
                            maxTimeDataIp *= 360
                            maxTimeDataIp += 32768
                        End If
                        ' Without a keep-alive, the plain entry is stored. For example, 180 is
                        ' sent as B4 00.
                        .timMaxConnection(1) = maxTimeDataIp
                        .timMaxConnection(2) = CShort(InvokeGet(txtMaxGsmData, Function(tb As TextBox) tb.Text))
                        ' The loop compares the LAN, GPRS and GSM maxima in that order and stops
                        ' at the first that differs. Any single difference sends all three.
                        For i = 0 To 2
                            If .timMaxConnection(i) <> ParDOWN.timMaxConnection(i) Or forced Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        ' This test leaves out "Or forced" because the comparison loop above
                        ' already includes it.
                        If fUp Then
                            ' Three little-endian 16-bit words are sent: LAN, then GPRS, then GSM.
                            stix = 0 : nit = 3
                            ' For a LAN maximum of 300, the first two bytes are 2C and 01. 300 Mod
                            ' 256 is 44 (2C hex), and 300 \ 256 is 1.
                            bufValue(0) = CByte(.timMaxConnection(0) Mod 256)
                            bufValue(1) = CByte(.timMaxConnection(0) \ 256)
                            ' A word above 65535 gives a high byte above 255. CByte then raises
                            ' and the catch returns False.
                            bufValue(2) = CByte(.timMaxConnection(1) Mod 256)
                            bufValue(3) = CByte(.timMaxConnection(1) \ 256)
                            bufValue(4) = CByte(.timMaxConnection(2) Mod 256)
                            bufValue(5) = CByte(.timMaxConnection(2) \ 256)
                            lng = 6
                        End If
                    Case "SYNT"
                        ' The LAN survive time comes from its text box by implicit conversion, so
                        ' non-numeric text raises and ends the tag.
                        .timSurviveDevice(0) = InvokeGet(txtSopLan, Function(tb As TextBox) tb.Text)
                        .timSurviveDevice(1) = InvokeGet(txtSopGprs, Function(tb As TextBox) tb.Text)
                        ' Slot 2 is always zero; slot 3 holds the SMS time.
                        .timSurviveDevice(2) = 0
                        .timSurviveDevice(3) = InvokeGet(txtSopSms, Function(tb As TextBox) tb.Text)
                        ' All four slots are compared, including slot 3, the SMS time. A change
                        ' there sets fUp even on versions that send only three words.
                        For i = 0 To 3
                            If .timSurviveDevice(i) <> ParDOWN.timSurviveDevice(i) Or forced Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        ' nit and lng are set to the three-item form before the change test, so
                        ' they change even when the function returns False.
                        nit = 3 : lng = 6
                        ' The first three words go out in little-endian order: LAN, then GPRS,
                        ' then the constant zero in slot 2.
                        If fUp Then
                            stix = 0
                            bufValue(0) = CByte(.timSurviveDevice(0) Mod 256)
                            bufValue(1) = CByte(.timSurviveDevice(0) \ 256)
                            bufValue(2) = CByte(.timSurviveDevice(1) Mod 256)
                            bufValue(3) = CByte(.timSurviveDevice(1) \ 256)
                            bufValue(4) = CByte(.timSurviveDevice(2) Mod 256)
                            bufValue(5) = CByte(.timSurviveDevice(2) \ 256)
                            ' Only a version string containing "4U" or "5U" gets the fourth word.
                            ' On other versions a change in the SMS time alone still triggers an
                            ' upload, but only the first three words are sent.
                            If InStr(1, ParUP.Versione, "4U") Or InStr(1, ParUP.Versione, "5U") Then
                                ' The count and length grow together from three words to four. The
                                ' SMS time is appended at offsets 6 and 7.
                                nit = 4 : lng = 8
                                bufValue(6) = CByte(.timSurviveDevice(3) Mod 256)
                                bufValue(7) = CByte(.timSurviveDevice(3) \ 256)
                            End If
                        End If
                    Case "CLTR"
                        ' The retry count is converted implicitly from the text, so non-numeric
                        ' text raises here.
                        .NumeroRetryDial = InvokeGet(txtRetryGsm, Function(tb As TextBox) tb.Text)
                        If .NumeroRetryDial <> ParDOWN.NumeroRetryDial Or forced Then
                            stix = 0 : nit = 1
                            ' The retry count is stored in one byte, so a value above 255 raises
                            ' on this assignment and the tag returns False.
                            bufValue(0) = .NumeroRetryDial
                            lng = 1
                            fUp = True
                        End If
                    ' CLDL follows the same single-byte pattern as CLTR, here for the wait between
                    ' dial attempts.
                    Case "CLDL"
                        .timIntervalDial = InvokeGet(txtWaitToRetry, Function(tb As TextBox) tb.Text)
                        If .timIntervalDial <> ParDOWN.timIntervalDial Or forced Then
                            stix = 0 : nit = 1
                            ' A wait of 10 is sent as the single byte 0A.
                            bufValue(0) = .timIntervalDial
                            lng = 1
                            fUp = True
                        End If
                    Case "LFTO"
                        ' The entry is multiplied by 60 before sending, so 10 gives 600, sent as
                        ' 58 02 hex.
                        .timSurviveRing = CShort(InvokeGet(txtSopRing, Function(tb As TextBox) tb.Text)) * 60
                        ' The comparison uses the scaled value. ParDOWN therefore has to hold the
                        ' time already multiplied by 60, so an unchanged entry of 10 matches a
                        ' stored 600.
                        If .timSurviveRing <> ParDOWN.timSurviveRing Or forced Then
                            stix = 0 : nit = 1

                            ' A scaled value above 65535 gives a high byte above 255, so CByte
                            ' raises. That happens for entries above 1092.
                            bufValue(0) = CByte(.timSurviveRing Mod 256)
                            bufValue(1) = CByte(.timSurviveRing \ 256)
                            lng = 2
                            fUp = True
                        End If
                    Case "WSVt"
                        ' The wireless survive time is converted implicitly from the text before
                        ' it is capped.
                        .timSurviveWireless = InvokeGet(txtWirLife, Function(tb As TextBox) tb.Text)
                        ' Values above 120 are capped before the comparison, so an entry of 200 is
                        ' stored and sent as 120.
                        If .timSurviveWireless > 120 Then .timSurviveWireless = 120
                        If .timSurviveWireless <> ParDOWN.timSurviveWireless Or forced Then
                            stix = 0 : nit = 1
                            ' The bytes come in machine order. lng stays 4 whatever length
                            ' GetBytes returned.
                            buffer = BitConverter.GetBytes(.timSurviveWireless)
                            For i = 0 To buffer.Length - 1
                                bufValue(i) = buffer(i)
                            Next
                            lng = 4
                            fUp = True
                        End If
                    Case "WSVc"
                        ' The fault count is sent as one byte, so a value above 255 raises at the
                        ' assignment to bufValue below.
                        .NumFaultSurvive = InvokeGet(txtNumNoLife, Function(tb As TextBox) tb.Text)
                        If .NumFaultSurvive <> ParDOWN.NumFaultSurvive Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .NumFaultSurvive
                            lng = 1
                            fUp = True
                        End If
                    Case "INFc"
                        ' INFc uses the same single-byte pattern for the number of cycles before
                        ' an input is excluded.
                        .NumCicliAutoEsclusione = InvokeGet(txtAlarmExclude, Function(tb As TextBox) tb.Text)
                        If .NumCicliAutoEsclusione <> ParDOWN.NumCicliAutoEsclusione Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .NumCicliAutoEsclusione
                            lng = 1
                            fUp = True
                        End If
                    Case "USFg"
                        Dim uibits As UInteger
                        ' The user feature flags are not read from the form here. They are
                        ' compared as they already stand in ParUP. Within one user, all nine tests
                        ' run before the Exit For, so the loop stops at the first user that has
                        ' any difference.
                        For i = 0 To .maxUsers - 1
                            If .enabUserPanic(i) <> ParDOWN.enabUserPanic(i) Or forced Then
                                fUp = True
                            End If
                            If .enabPanicRelay(i) <> ParDOWN.enabPanicRelay(i) Or forced Then
                                fUp = True
                            End If
                            If .enabPanicIntSiren(i) <> ParDOWN.enabPanicIntSiren(i) Or forced Then
                                fUp = True
                            End If
                            If .enabPanicExtSiren(i) <> ParDOWN.enabPanicExtSiren(i) Or forced Then
                                fUp = True
                            End If
                            If .enabAreaA(i) <> ParDOWN.enabAreaA(i) Or forced Then
                                fUp = True
                            End If
                            If .enabAreaB(i) <> ParDOWN.enabAreaB(i) Or forced Then
                                fUp = True
                            End If
                            If .enabAreaC(i) <> ParDOWN.enabAreaC(i) Or forced Then
                                fUp = True
                            End If
                            If .enabSmsCommand(i) <> ParDOWN.enabSmsCommand(i) Or forced Then
                                fUp = True
                            End If
                            If .enabMaster(i) <> ParDOWN.enabMaster(i) Or forced Then
                                fUp = True
                            End If
                            If fUp Then
                                Exit For
                            End If
                        Next
                        If fUp Then
                            ' Only maxUsers masks are built below. lng, however, is fixed at 128.
                            stix = 0 : nit = CByte(.maxUsers)
                            uibits = 0

                            ' This 4-byte array is replaced on each pass by the array from
                            ' GetBytes.
                            buffer = New Byte(3) {}

                            ' j1 is the output offset of the current mask. It grows by 4 per user,
                            ' so user 2's mask starts at byte 8.
                            j1 = 0
                            ' Each user becomes one 4-byte little-endian mask built from the mk
                            ' bits of that user's enabled features, written at offset 4 × user
                            ' index.
                            For i = 0 To .maxUsers - 1
                                ' Each user's mask starts from zero, so no bit carries over from
                                ' the previous user.
                                uibits = 0
                                If .enabUserPanic(i) Then uibits = uibits Or .mkUserPanic
                                If .enabPanicRelay(i) Then uibits = uibits Or .mkUserSetRelay
                                If .enabPanicIntSiren(i) Then uibits = uibits Or .mkUserSetIntSiren
                                If .enabPanicExtSiren(i) Then uibits = uibits Or .mkUserSetExtSiren
                                If .enabAreaA(i) Then uibits = uibits Or .mkUserEnabAreaA
                                If .enabAreaB(i) Then uibits = uibits Or .mkUserEnabAreaB
                                If .enabAreaC(i) Then uibits = uibits Or .mkUserEnabAreaC
                                If .enabSmsCommand(i) Then uibits = uibits Or .mkUserEnabSmsCommand
                                If .enabMaster(i) Then uibits = uibits Or .mkUserMaster

                                ' GetBytes on a UInteger always gives exactly 4 bytes, which is
                                ' what the fixed Do loop below copies.
                                buffer = BitConverter.GetBytes(uibits)
                                i1 = 0
                                ' The loop runs with i1 from 0 to 3 and copies the four mask bytes
                                ' into bufValue(j1) onward.
                                Do
                                    bufValue(j1) = buffer(i1)
                                    j1 += 1 : i1 += 1
                                Loop Until i1 > 3
                            Next
                            ' lng is fixed at 128 bytes, 32 users of 4 bytes each, whatever
                            ' maxUsers is.
                            lng = 32 * 4
                        End If
                    Case "USNm"
                        ' The change test runs only on 2G units. Elsewhere fUp stays False and
                        ' names are not uploaded from here.
                        If Tipo2G Then
                            For i = 0 To .maxUsers - 1
                                ' The names are taken from ParUP as they stand. This tag reads no
                                ' text box.
                                If .NameUsers(i) <> ParDOWN.NameUsers(i) Or forced Then
                                    fUp = True
                                    Exit For
                                End If
                            Next
                        End If
                        If fUp Or forced Then
                            ' One zero-terminated name is sent per user, so nit counts strings,
                            ' not bytes.
                            stix = 0 : nit = CByte(.maxUsers)
                            ' ReDim on a ByRef array swaps in a new 1024-byte array, so the
                            ' caller's bufValue is replaced, not just filled.
                            ReDim bufValue(1023)
                            ' The whole new array is zeroed. Any bytes after the last terminator
                            ' are therefore zero.
                            For i = 0 To 1023
                                bufValue(i) = 0
                            Next
                            j = 0
                            i1 = 0
                            ' Names use the same packing as the phone numbers: ASCII text plus one
                            ' zero byte per user, with lng as the total.
                            For i = 0 To .maxUsers - 1
                                j1 = 0
                                buffer = System.Text.Encoding.ASCII.GetBytes(.NameUsers(i))
                                For j = i1 To i1 + .NameUsers(i).Length - 1
                                    bufValue(j) = buffer(j1)
                                    j1 += 1
                                Next
                                bufValue(j) = 0
                                lng = buffer.Length + 1
                                i1 += lng
                            Next
                            lng = i1
                        End If
                    Case "USPw"
                        For i = 0 To .maxUsers - 1
                            ' Passwords are compared in full. A change after the sixth character
                            ' still triggers an upload, even though those characters are never
                            ' sent.
                            If .UsersPassword(i) <> ParDOWN.UsersPassword(i) Or forced Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        If fUp Then
                            stix = 0 : nit = CByte(.maxUsers)
                            ' A new 1024-byte array replaces the caller's buffer here too. With at
                            ' most 7 bytes per user, it is far larger than the password payload
                            ' needs.
                            ReDim bufValue(1023)
                            For i = 0 To 1023
                                bufValue(i) = 0
                            Next
                            j = 0
                            i1 = 0
                            ' length is the number of bytes actually copied for the current user,
                            ' after the cut to 6.
                            Dim length As Integer = 0
                            For i = 0 To .maxUsers - 1
                                j1 = 0
                                buffer = System.Text.Encoding.ASCII.GetBytes(.UsersPassword(i))
                                ' Passwords are cut to 6 bytes, so each user takes 1 to 7 bytes.
                                ' For example, "1234567" is sent as "123456" plus a zero.
                                length = buffer.Length : If length > 6 Then length = 6
                                For j = i1 To i1 + length - 1
                                    bufValue(j) = buffer(j1)
                                    j1 += 1
                                Next
                                ' The terminator goes at i1 plus length, right after the copied
                                ' bytes, even when the password was cut.
                                bufValue(j) = 0
                                lng = length + 1
                                i1 += lng
                            Next
                            lng = i1
                        End If
                    Case "SYSf"
                        ' Every bit this screen controls is cleared and the rest are kept, so bits
                        ' the form does not show survive. mkNotifInsDis is not in this mask, so on
                        ' the chkCentrale branch it keeps its earlier value.
                        .FlagsNotify = (.FlagsNotify And (Not .mkSetStatusTest) And (Not .mkNotifReset) And (Not .mkNotifAvaria) And (Not .mkNotifBattSensScar) _
                                            And (Not .mkNotifMancanzaRete) And (Not .mkNotifBattPerifScar) And (Not .mkAcusticOut) And (Not .mkAcusticIn) _
                                            And (Not .mkNotifEsclusione) And (Not .mkCallOnlyFrom) And (Not .mkNotifStopTx) And (Not .mkTamper) _
                                            And (Not .mkSlow) And (Not .mkOff) And (Not .mkSedici) _
                                             And (Not .mkNOEspansione))
                        ' The two branches below read different sets of boxes into FlagsNotify.
                        ' Which box controls a bit therefore depends on chkCentrale.
                        If GetThreadSafeProperty(chkCentrale, Function() chkCentrale.Checked) Then
                            ' On this branch the sixteen-input bit is always set, whatever
                            ' chkTx16Ingressi shows.
                            .FlagsNotify = .FlagsNotify Or .mkSedici
                            If GetThreadSafeProperty(chkSendReset, Function() chkSendReset.Checked) Then .FlagsNotify = .FlagsNotify Or .mkNotifReset
                            If GetThreadSafeProperty(chkTxFault, Function() chkTxFault.Checked) Then .FlagsNotify = .FlagsNotify Or .mkNotifAvaria
                            If GetThreadSafeProperty(chkTxLowBattSens, Function() chkTxLowBattSens.Checked) Then .FlagsNotify = .FlagsNotify Or .mkNotifBattSensScar
                            If GetThreadSafeProperty(chkNOExp2, Function() chkNOExp2.Checked) Then .FlagsNotify = .FlagsNotify Or .mkNOEspansione
                            If GetThreadSafeProperty(chkSendRete, Function() chkSendRete.Checked) Then .FlagsNotify = .FlagsNotify Or .mkNotifMancanzaRete
                            If GetThreadSafeProperty(chkSendBatt, Function() chkSendBatt.Checked) Then .FlagsNotify = .FlagsNotify Or .mkNotifBattPerifScar
                            If GetThreadSafeProperty(chkRingOut, Function() chkRingOut.Checked) Then .FlagsNotify = .FlagsNotify Or .mkAcusticOut
                            If GetThreadSafeProperty(chkRingIn, Function() chkRingIn.Checked) Then .FlagsNotify = .FlagsNotify Or .mkAcusticIn
                            If GetThreadSafeProperty(chkTxExclude, Function() chkTxExclude.Checked) Then .FlagsNotify = .FlagsNotify Or .mkNotifEsclusione
                            If GetThreadSafeProperty(chkOnlyFromRubrica, Function() chkOnlyFromRubrica.Checked) Then .FlagsNotify = .FlagsNotify Or .mkCallOnlyFrom
                            If GetThreadSafeProperty(chkStopTx, Function() chkStopTx.Checked) Then .FlagsNotify = .FlagsNotify Or .mkNotifStopTx
                            If GetThreadSafeProperty(chkMaskTamper, Function() chkMaskTamper.Checked) Then .FlagsNotify = .FlagsNotify Or .mkTamper
                            ' rbLower is tested first, so it wins if both radio buttons read
                            ' checked. With neither checked, both speed bits stay clear from the
                            ' mask above.
                            If GetThreadSafeProperty(rbLower, Function() rbLower.Checked) Then
                                .FlagsNotify = .FlagsNotify Or .mkSlow
                            ElseIf GetThreadSafeProperty(rbOff, Function() rbOff.Checked) Then
                                .FlagsNotify = .FlagsNotify Or .mkOff
                            End If
                            ' For any panel type other than index 2, the fault, low sensor battery
                            ' and exclusion notices are cleared even when ticked.
                            If fdRdIxCb(cmbCentrale) <> 2 Then
                                .FlagsNotify = .FlagsNotify And (Not .mkNotifAvaria) And (Not .mkNotifBattSensScar) _
                                    And (Not .mkNotifEsclusione)
                            End If
                        Else
                            ' This branch manages mkNotifInsDis itself, clearing it before reading
                            ' chkTxOnOff2.
                            .FlagsNotify = .FlagsNotify And (Not .mkNotifInsDis)
                            If GetThreadSafeProperty(chkTxOnOff2, Function() chkTxOnOff2.Checked) Then .FlagsNotify = .FlagsNotify Or .mkNotifInsDis
                            If GetThreadSafeProperty(chkOnlyFromRubrica, Function() chkOnlyFromRubrica.Checked) Then .FlagsNotify = .FlagsNotify Or .mkCallOnlyFrom
                            If GetThreadSafeProperty(chkSendReset, Function() chkSendReset.Checked) Then .FlagsNotify = .FlagsNotify Or .mkNotifReset
                            If GetThreadSafeProperty(chkSendBatt, Function() chkSendBatt.Checked) Then .FlagsNotify = .FlagsNotify Or .mkNotifBattPerifScar
                            If GetThreadSafeProperty(chkSendRete, Function() chkSendRete.Checked) Then .FlagsNotify = .FlagsNotify Or .mkNotifMancanzaRete
                            If GetThreadSafeProperty(chkRingOut, Function() chkRingOut.Checked) Then .FlagsNotify = .FlagsNotify Or .mkAcusticOut
                            If GetThreadSafeProperty(chkRingIn, Function() chkRingIn.Checked) Then .FlagsNotify = .FlagsNotify Or .mkAcusticIn
                            If GetThreadSafeProperty(chkTx16Ingressi, Function() chkTx16Ingressi.Checked) Then .FlagsNotify = .FlagsNotify Or .mkSedici
                            If GetThreadSafeProperty(chkMaskTamper, Function() chkMaskTamper.Checked) Then .FlagsNotify = .FlagsNotify Or .mkTamper
                            If GetThreadSafeProperty(chkNOExp1, Function() chkNOExp1.Checked) Then .FlagsNotify = .FlagsNotify Or .mkNOEspansione
                        End If
                        ' Both bits are set and then cleared when the matching box is ticked, so a
                        ' ticked box means the bit is off. For panel index 1, or with chkCentrale
                        ' checked, neither bit is touched and both keep their previous values.
                        If GetThreadSafeProperty(cmbCentrale, Function() cmbCentrale.SelectedIndex) <> 1 AndAlso Not GetThreadSafeProperty(chkCentrale, Function() chkCentrale.Checked) Then
                            .FlagsNotify = .FlagsNotify Or .mkImpiantoSuUno
                            If GetThreadSafeProperty(chkImpDunia, Function() chkImpDunia.Checked) Then .FlagsNotify = .FlagsNotify And (Not .mkImpiantoSuUno)
                            .FlagsNotify = .FlagsNotify Or .mkPanicoSuDue
                            If GetThreadSafeProperty(chkPanicDunia, Function() chkPanicDunia.Checked) Then .FlagsNotify = .FlagsNotify And (Not .mkPanicoSuDue)
                        End If
                        ' FlagsNotify is compared as a whole. A change in any bit, including the
                        ' two controlled below the branches, sends the full value.
                        If .FlagsNotify <> ParDOWN.FlagsNotify Or forced Then
                            stix = 0 : nit = 1
                            ' Sent as 4 bytes in machine order, low byte first on x86 and x64
                            ' Windows.
                            buffer = BitConverter.GetBytes(.FlagsNotify)
                            For i = 0 To buffer.Length - 1
                                bufValue(i) = buffer(i)
                            Next
                            lng = 4
                            fUp = True
                        End If
                    Case "INTn"
                        For i = 0 To 63
                            ' The ON filter times are compared for all 64 zones, whatever
                            ' nLabelZone is.
                            If .timFiltraOn(i) <> ParDOWN.timFiltraOn(i) Or forced Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        If fUp Then
                            ' nit comes from nLabelZone, but all 64 zones are written at 2 bytes
                            ' each, for 128 bytes. INTf below is laid out the same way.
                            stix = 0 : nit = CByte(nLabelZone)
                            j = 0
                            For i = 0 To 63
                                ' A time above 65535 gives a high byte above 255, so CByte raises
                                ' and the tag returns False.
                                bufValue(j) = CByte(.timFiltraOn(i) Mod 256)
                                bufValue(j + 1) = CByte(.timFiltraOn(i) \ 256)
                                j += 2
                            Next
                            lng = 128
                            fUp = True
                        End If
                    Case "INTf"
                        For i = 0 To 63
                            ' INTf compares and packs the OFF filter times exactly as INTn handles
                            ' the ON times.
                            If .timFiltraOff(i) <> ParDOWN.timFiltraOff(i) Or forced Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        If fUp Then
                            stix = 0 : nit = CByte(nLabelZone)
                            j = 0
                            For i = 0 To 63
                                ' With the factory OFF filter of 5, each zone from 16 upward is
                                ' sent as 05 00.
                                bufValue(j) = CByte(.timFiltraOff(i) Mod 256)
                                bufValue(j + 1) = CByte(.timFiltraOff(i) \ 256)
                                j += 2
                            Next
                            lng = 128
                            fUp = True
                        End If
                    ' VB's Select Case has no fall-through. An empty Case such as WSPt matches and
                    ' does nothing, so the function returns False for that tag.
                    Case "WSPt"
                    Case "ACDL"
                        Dim timChk As String = GetThreadSafeProperty(txtFiltraRete, Function() txtFiltraRete.Text)
                        ' Val reads the leading number and gives 0 for non-numeric text instead of
                        ' raising. The result is multiplied by 60, so "3" gives 180, sent as B4 00
                        ' hex.
                        .timFiltraRete = Val(timChk) * 60
                        ' Val keeps the decimal part, so "2.5" gives 150, sent as 96 00. Text that
                        ' starts with letters gives 0, which is sent as a zero filter time.
                        If .timFiltraRete <> ParDOWN.timFiltraRete Or forced Then
                            stix = 0 : nit = 1
                            ' A result above 65535 makes the high byte too large for CByte, which
                            ' then raises. That happens for entries above 1092.
                            bufValue(0) = CByte(.timFiltraRete Mod 256)
                            bufValue(1) = CByte(.timFiltraRete \ 256)
                            lng = 2
                            fUp = True
                        End If
                    Case "BTLO"
                        ' CByte raises for empty text or for values outside 0 to 255. It rounds
                        ' fractions to even, so "110.5" gives 110.
                        .sogliaBattSCarica = CByte(GetThreadSafeProperty(txtBattScar, Function() txtBattScar.Text))
                        If .sogliaBattSCarica <> ParDOWN.sogliaBattSCarica Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .sogliaBattSCarica
                            lng = 1
                            fUp = True
                        End If
                    Case "BTFL"
                        ' The dead-battery threshold uses the same one-byte rule as BTLO.
                        .sogliaBattMorta = CByte(GetThreadSafeProperty(txtBattDead, Function() txtBattDead.Text))
                        If .sogliaBattMorta <> ParDOWN.sogliaBattMorta Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .sogliaBattMorta
                            lng = 1
                            fUp = True
                        End If
                    Case "OUTM"
                        For i = 0 To 31
                            ' Output types are compared for all 32 outputs. A change beyond
                            ' nlblOut still triggers an upload, even though only the first nlblOut
                            ' bytes count toward lng.
                            If .TipoUscite(i) <> ParDOWN.TipoUscite(i) Or forced Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        If fUp Then
                            ' All 32 entries are copied, but lng is nlblOut, so only the first
                            ' nlblOut bytes are part of the payload. OUTT and OUTF follow the same
                            ' rule.
                            stix = 0 : nit = CByte(nlblOut)
                            For i = 0 To 31
                                ' Each output type is stored in one byte, so a value above 255
                                ' raises and ends the tag.
                                bufValue(i) = .TipoUscite(i)
                            Next
                            lng = nlblOut
                        End If
                    Case "OUTT"
                        For i = 0 To 31
                            ' OUTT compares the 32 impulse times and sends one byte per output,
                            ' with the same nlblOut length rule as OUTM.
                            If .timOutImpulse(i) <> ParDOWN.timOutImpulse(i) Or forced Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        If fUp Then
                            stix = 0 : nit = CByte(nlblOut)
                            For i = 0 To 31
                                bufValue(i) = .timOutImpulse(i)
                            Next
                            lng = nlblOut
                        End If
                    Case "OUTx"
                        For i = 0 To 95
                            ' mapInputForId3 must hold at least 96 entries, or the index raises
                            ' and the tag returns False.
                            If .mapInputForId3(i) <> ParDOWN.mapInputForId3(i) Or forced Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        If fUp Then
                            ' 96 entries of one byte each.
                            stix = 0 : nit = 96
                            For i = 0 To 95
                                ' Each map entry is one byte. With the factory map, buttons 0 to
                                ' 15 are sent as 01 to 10 hex.
                                bufValue(i) = .mapInputForId3(i)
                            Next
                            lng = 96
                        End If
                    Case "CMMt"
                        ' The GSM off time is a single byte converted with CByte, so it uses the
                        ' same range and rounding as BTLO.
                        .timOffGsm = CByte(GetThreadSafeProperty(txtForReset, Function() txtForReset.Text))
                        If .timOffGsm <> ParDOWN.timOffGsm Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .timOffGsm
                            lng = 1
                            fUp = True
                        End If
                    Case "PINN"
                        ' The PIN text is compared as a string, so removing a PIN counts as a
                        ' change and sends a lone zero byte.
                        .Pin = GetThreadSafeProperty(txtPin, Function() txtPin.Text)
                        If .Pin <> ParDOWN.Pin Or forced Then
                            stix = 0 : nit = 1
                            ' A PIN of up to 5 characters is sent as ASCII plus a zero byte. A PIN
                            ' of 6 or more characters gives a single zero byte at index 0, the
                            ' same payload as an empty PIN.
                            If .Pin.Length < 6 Then
                                ' For example, "1234" gives 31 32 33 34 00 with lng 5.
                                buffer = System.Text.Encoding.ASCII.GetBytes(.Pin)
                                For j = 0 To .Pin.Length - 1
                                    bufValue(j) = buffer(j)
                                Next
                                ' When the copy loop ends, j equals the PIN length, so the
                                ' terminator follows the last digit.
                                bufValue(j) = 0
                                lng = buffer.Length + 1
                            Else
                                ' Only one Case runs per call, so j still holds its first value of
                                ' 0 here. The single zero byte therefore lands at index 0.
                                bufValue(j) = 0
                                lng = 1
                            End If
                            fUp = True
                        End If
                    Case "GPap"
                        ' The APN is compared as a string. An APN of 41 or more characters still
                        ' counts as a change and sends the two zero bytes below.
                        .AccessPoint = GetThreadSafeProperty(txtApn, Function() txtApn.Text)
                        If .AccessPoint <> ParDOWN.AccessPoint Or forced Then
                            stix = 0 : nit = 1
                            ' Text of up to 40 characters is sent as ASCII plus a zero byte.
                            ' Longer text is not copied.
                            If .AccessPoint.Length < 41 Then

                                buffer = System.Text.Encoding.ASCII.GetBytes(.AccessPoint)
                                For j = 0 To .AccessPoint.Length - 1
                                    bufValue(j) = buffer(j)
                                Next
                                ' A 40-character APN fills indexes 0 to 39 and puts its terminator
                                ' at 40, which gives the maximum lng of 41.
                                bufValue(j) = 0
                                lng = buffer.Length + 1
                            Else
                                ' Text that is too long is sent as two zero bytes with lng 2. That
                                ' is one byte more than an empty string would produce.
                                bufValue(0) = 0 : bufValue(1) = 0
                                lng = 2
                            End If
                            fUp = True
                        End If
                    Case "GPun"
                        ' GPun follows the APN rule: up to 40 characters plus a zero, or two zero
                        ' bytes when the text is longer.
                        .UserNameRete = GetThreadSafeProperty(txtUserName, Function() txtUserName.Text)
                        If .UserNameRete <> ParDOWN.UserNameRete Or forced Then
                            stix = 0 : nit = 1
                            If .UserNameRete.Length < 41 Then

                                buffer = System.Text.Encoding.ASCII.GetBytes(.UserNameRete)
                                For j = 0 To .UserNameRete.Length - 1
                                    bufValue(j) = buffer(j)
                                Next
                                bufValue(j) = 0
                                lng = buffer.Length + 1
                            Else
                                bufValue(0) = 0 : bufValue(1) = 0
                                lng = 2
                            End If
                            fUp = True
                        End If
                    Case "GPup"
                        ' GPup packs the network password under the same 40-character rule as GPap
                        ' and GPun.
                        .PasswordRete = GetThreadSafeProperty(txtPassword, Function() txtPassword.Text)
                        If .PasswordRete <> ParDOWN.PasswordRete Or forced Then
                            stix = 0 : nit = 1
                            If .PasswordRete.Length < 41 Then

                                buffer = System.Text.Encoding.ASCII.GetBytes(.PasswordRete)
                                For j = 0 To .PasswordRete.Length - 1
                                    bufValue(j) = buffer(j)
                                Next
                                bufValue(j) = 0
                                lng = buffer.Length + 1
                            Else
                                bufValue(0) = 0 : bufValue(1) = 0
                                lng = 2
                            End If
                            fUp = True
                        End If
                    Case "GPip"
                        ' Both server addresses are read as text, and neither is checked as an
                        ' address.
                        .IpServer(0) = GetThreadSafeProperty(txtIpServer1, Function() txtIpServer1.Text)
                        .IpServer(1) = GetThreadSafeProperty(txtIpServer2, Function() txtIpServer2.Text)
                        For i = 0 To 1
                            ' A change in either address resends both, since nit is 2 and the
                            ' payload always holds both strings.
                            If .IpServer(i) <> ParDOWN.IpServer(i) Or forced Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        If fUp Then
                            stix = 0 : nit = 2

                            ' The new 83-byte array replaces the caller's. Two addresses of at
                            ' most 40 characters plus their terminators need at most 82 bytes.
                            ReDim bufValue(82)
                            For i = 0 To 81
                                bufValue(i) = 0
                            Next
                            j = 0
                            i1 = 0
                            ' Both addresses must be under 41 characters. If either is longer, two
                            ' zero bytes are sent in place of both.
                            If .IpServer(0).Length < 41 And .IpServer(1).Length < 41 Then
                                For k = 0 To 1

                                    j1 = 0
                                    buffer = System.Text.Encoding.ASCII.GetBytes(.IpServer(k))
                                    For j = i1 To i1 + .IpServer(k).Length - 1
                                        bufValue(j) = buffer(j1)
                                        j1 += 1
                                    Next
                                    bufValue(j) = 0
                                    lng = buffer.Length + 1
                                    i1 += lng
                                Next
                                lng = i1
                            Else
                                bufValue(0) = 0 : bufValue(1) = 0
                                lng = 2
                            End If
                        End If
                    Case "GPpt"
                        ' The ports stay text. Nothing here checks that they are numbers.
                        .PortServer(0) = GetThreadSafeProperty(txtRemPort1, Function() txtRemPort1.Text)
                        .PortServer(1) = GetThreadSafeProperty(txtRemPort2, Function() txtRemPort2.Text)
                        For i = 0 To 1
                            If .PortServer(i) <> ParDOWN.PortServer(i) Or forced Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        ' There is no ReDim in this tag, so the caller's bufValue must hold up to
                        ' 12 bytes.
                        If fUp Then
                            stix = 0 : nit = 2
                            j = 0
                            i1 = 0
                            ' Ports are kept as text of up to 5 characters each, enough for 65535.
                            ' Both must fit, or two zero bytes are sent instead. GPpr uses the
                            ' same rule.
                            If .PortServer(0).Length < 6 And .PortServer(1).Length < 6 Then
                                For k = 0 To 1
                                    j1 = 0
                                    ' For example, "5000" and "80" give 35 30 30 30 00 38 30 00,
                                    ' so lng is 8.
                                    buffer = System.Text.Encoding.ASCII.GetBytes(.PortServer(k))
                                    For j = i1 To i1 + .PortServer(k).Length - 1
                                        bufValue(j) = buffer(j1)
                                        j1 += 1
                                    Next
                                    bufValue(j) = 0
                                    lng = buffer.Length + 1
                                    i1 += lng
                                Next
                                lng = i1
                            Else
                                bufValue(0) = 0 : bufValue(1) = 0
                                lng = 2
                            End If
                        End If
                    Case "GPRS"
                        ' The check box state goes straight into ParUP before the comparison.
                        .GprsEnabled = GetThreadSafeProperty(chkModem, Function() chkModem.Checked)
                        If .GprsEnabled <> ParDOWN.GprsEnabled Or forced Then
                            stix = 0 : nit = 1
                            ' 170 (AA hex) means on and 0 means off. ID3M, GPls and LSpr use the
                            ' same two values.
                            bufValue(0) = 0 : If .GprsEnabled Then bufValue(0) = 170
                            lng = 1
                            fUp = True
                        End If
                    Case "SMSn"
                        ' The SMS count is one byte with CByte rounding and range checks, and SMSt
                        ' applies the same rule to its time window.
                        .maxSmsToServer = CByte(GetThreadSafeProperty(txtSmsToServer, Function() txtSmsToServer.Text))
                        If .maxSmsToServer <> ParDOWN.maxSmsToServer Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .maxSmsToServer
                            lng = 1
                            fUp = True
                        End If
                    Case "SMSt"
                        .windowSmsToServer = CByte(GetThreadSafeProperty(txtWinSmsServer, Function() txtWinSmsServer.Text))
                        If .windowSmsToServer <> ParDOWN.windowSmsToServer Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .windowSmsToServer
                            lng = 1
                            fUp = True
                        End If
                    ' TIME writes no output and returns False.
                    Case "TIME"
                        j1 = j1
                        j1 = j1
                    Case "ID3M"
                        ' With the panel combo at index 1, ID3 mode on is sent every time,
                        ' whatever the radio button or the device value.
                        If fdRdIxCb(cmbCentrale) <> 1 Then
                            ' Outside combo index 1, the radio button decides the mode, and the
                            ' byte is sent only when it differs from ParDOWN.
                            .ID3mode = GetThreadSafeProperty(rbID3, Function() rbID3.Checked)
                            If .ID3mode <> ParDOWN.ID3mode Or forced Then
                                stix = 0 : nit = 1
                                bufValue(0) = 0 : If .ID3mode Then bufValue(0) = 170
                                lng = 1
                                fUp = True
                            End If
                        Else
                            ' This branch does not update ParUP.ID3mode, so the stored mode may
                            ' still differ from the 170 that is sent.
                            stix = 0 : nit = 1
                            bufValue(0) = 170
                            lng = 1
                            fUp = True
                        End If
                    Case "CNTO"
                        ' The LAN queue time is converted implicitly from the text. A LAN
                        ' keep-alive above 0 later replaces it with 0.
                        .timQueue(0) = GetThreadSafeProperty(txtNoLanData, Function() txtNoLanData.Text)
                        ' With a GPRS keep-alive set, queue slot 1 takes the same encoded value as
                        ' the GPRS maximum in DTTO (entry × 360 + 32768) instead of txtNoGprsData.
                        ' CUShort raises for entries above 91.
                        Dim maxTimeDataIp As UInteger = CShort(InvokeGet(txtMaxGprsData, Function(tb As TextBox) tb.Text))
                        If CShort(GetThreadSafeProperty(txtGprsKeepAlive, Function() txtGprsKeepAlive.Text)) > 0 Then
                            maxTimeDataIp *= 360
                            maxTimeDataIp += 32768
                            ' For a GPRS maximum of 5 with a keep-alive set, queue slot 1 becomes
                            ' 34568, the same encoded value DTTO builds.
                            .timQueue(1) = CUShort(maxTimeDataIp)
                        Else
                            ' Without a keep-alive, the plain GPRS queue time from its own text
                            ' box is used.
                            .timQueue(1) = GetThreadSafeProperty(txtNoGprsData, Function() txtNoGprsData.Text)
                        End If
                        ' A LAN keep-alive above 0 forces the LAN queue time to 0, the same as
                        ' TCbt does to timQueue(0).
                        If CShort(GetThreadSafeProperty(txtLanKeepAlive, Function() txtLanKeepAlive.Text)) > 0 Then .timQueue(0) = 0
                        ' The GSM queue time has no scaling and no keep-alive rule.
                        .timQueue(2) = GetThreadSafeProperty(txtNoGsmData, Function() txtNoGsmData.Text)
                        ' Any difference among the three queue slots resends all three words.
                        For i = 0 To 2
                            If .timQueue(i) <> ParDOWN.timQueue(i) Or forced Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        If fUp Then
                            stix = 0 : nit = 3
                            i1 = 0
                            For i = 0 To 2
                                ' With the factory queue times 0, 300 and 20, the payload is 00 00
                                ' 2C 01 14 00.
                                bufValue(i1) = CByte(.timQueue(i) Mod 256)
                                bufValue(i1 + 1) = CByte(.timQueue(i) \ 256)
                                i1 += 2
                            Next
                            lng = 6
                        End If
                    Case "OUTF"
                        For i = 0 To 31
                            ' OUTF compares all 32 output functions and sends them under the same
                            ' nlblOut rule as OUTM.
                            If .outputFunction(i) <> ParDOWN.outputFunction(i) Or forced Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        If fUp Then
                            ' nit is assigned from nlblOut without CByte, so the implicit
                            ' conversion raises if nlblOut does not fit in a byte.
                            stix = 0 : nit = nlblOut
                            For i = 0 To 31
                                bufValue(i) = .outputFunction(i)
                            Next
                            lng = nlblOut
                        End If
                    Case "BTPW"
                        ' The charge duty cycle is one byte with the usual CByte range and
                        ' rounding.
                        .DutyCicleBatt = CByte(GetThreadSafeProperty(txtDutyRicar, Function() txtDutyRicar.Text))
                        If .DutyCicleBatt <> ParDOWN.DutyCicleBatt Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .DutyCicleBatt
                            lng = 1
                            fUp = True
                        End If
                    ' VERS matches and returns False, like the other empty cases.
                    Case "VERS"
                    ' M485 matches its own empty case and does not reach F485.
                    Case "M485"
                    Case "F485"
                        ' Option485 is not read from the form here; the value already in ParUP is
                        ' compared and sent.
                        If .Option485 <> ParDOWN.Option485 Or forced Then
                            stix = 0 : nit = 1
                            ' The low byte goes first. For example, an Option485 of 258 is sent as
                            ' 02 01.
                            bufValue(0) = .Option485 Mod 256
                            bufValue(1) = .Option485 \ 256
                            lng = 2
                            fUp = True
                        End If
                    Case "BTdl"
                        ' The battery test interval is one byte. The factory value of 120 is sent
                        ' as 78.
                        .CycleTestBatt = CByte(GetThreadSafeProperty(txtBattTest, Function() txtBattTest.Text))
                        If .CycleTestBatt <> ParDOWN.CycleTestBatt Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .CycleTestBatt
                            lng = 1
                            fUp = True
                        End If
                    Case "FWnt"
                        ' This inner Try lets a failure in choosing the modem code clear fUp.
                        ' Control then still reaches the payload test below, which is skipped
                        ' because fUp is False.
                        Try
                            If GetThreadSafeProperty(rbSIM800F, Function() rbSIM800F.Checked) Then
                                ' Four ASCII characters identify the selected modem; with none
                                ' selected, four "0" characters are sent.
                                .NoteVarie(0) = CByte(Asc("8"))
                                .NoteVarie(1) = CByte(Asc("0"))
                                .NoteVarie(2) = CByte(Asc("0"))
                                .NoteVarie(3) = CByte(Asc("F"))
                            ElseIf GetThreadSafeProperty(rbSIM900, Function() rbSIM900.Checked) Then
                                .NoteVarie(0) = CByte(Asc("9"))
                                .NoteVarie(1) = CByte(Asc("0"))
                                .NoteVarie(2) = CByte(Asc("0"))
                                .NoteVarie(3) = CByte(Asc("X"))
                            ElseIf GetThreadSafeProperty(rb4G, Function() rb4G.Checked) Then
                                .NoteVarie(0) = CByte(Asc("A"))
                                .NoteVarie(1) = CByte(Asc("7"))
                                .NoteVarie(2) = CByte(Asc("3"))
                                .NoteVarie(3) = CByte(Asc("W"))
                                ' A version string containing "5U" replaces the 4G code with a
                                ' different four characters.
                                If InStr(1, .Versione, "5U") Then
                                    .NoteVarie(0) = Asc("7") : .NoteVarie(1) = Asc("6") : .NoteVarie(2) = Asc("7") : .NoteVarie(3) = Asc("0")
                                End If
                            Else
                                .NoteVarie(0) = CByte(Asc("0"))
                                .NoteVarie(1) = CByte(Asc("0"))
                                .NoteVarie(2) = CByte(Asc("0"))
                                .NoteVarie(3) = CByte(Asc("0"))
                            End If
                            ' An error in this block only clears fUp; the outer catch is not
                            ' reached.
                            For i = 0 To 3
                                ' Only the first four NoteVarie bytes are compared, and they are
                                ' also the only bytes sent.
                                If .NoteVarie(i) <> ParDOWN.NoteVarie(i) Then
                                    fUp = True
                                    Exit For
                                End If
                            Next
                        Catch ex As Exception
                            fUp = False
                        End Try

                        ' The four code bytes go out as one item of 4 bytes.
                        If fUp Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .NoteVarie(0)
                            bufValue(1) = .NoteVarie(1)
                            bufValue(2) = .NoteVarie(2)
                            bufValue(3) = .NoteVarie(3)
                            lng = 4
                        End If
                    Case "DPdl"
                        ' The entry is multiplied by 10 into 16 bits, so 30 gives 300, sent as 2C
                        ' 01 hex. Entries above 6553 exceed 65535, and CUShort raises.
                        .timWaitConnected = CUShort(CUShort(GetThreadSafeProperty(txtWaitGprsConnect, Function() txtWaitGprsConnect.Text)) * 10)
                        ' The value is compared after scaling. An unchanged entry of 30 therefore
                        ' matches a stored 300.
                        If .timWaitConnected <> ParDOWN.timWaitConnected Or forced Then
                            stix = 0 : nit = 1
                            ' The low byte goes first, so 300 is sent as 2C 01.
                            bufValue(0) = .timWaitConnected Mod 256
                            bufValue(1) = .timWaitConnected \ 256
                            lng = 2
                            fUp = True
                        End If
                    Case "GPls"
                        ' enableListen is not read from the form; it is compared as already set in
                        ' ParUP.
                        If .enableListen <> ParDOWN.enableListen Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = 0 : If .enableListen Then bufValue(0) = 170
                            lng = 1
                            fUp = True
                        End If
                    Case "LSpr"
                        ' The priority box is copied into ParUP and then sent as 170 or 0.
                        .ListenPriority = GetThreadSafeProperty(chkPriority, Function() chkPriority.Checked)
                        If .ListenPriority <> ParDOWN.ListenPriority Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = 0 : If .ListenPriority Then bufValue(0) = 170
                            lng = 1
                            fUp = True
                        End If
                    Case "GPpr"
                        ' The local listen ports follow the same rule as the remote ports in GPpt:
                        ' at most 5 characters each, zero-terminated, and both strings are sent
                        ' together.
                        .ListenPort(0) = GetThreadSafeProperty(txtLocalPort1, Function() txtLocalPort1.Text)
                        .ListenPort(1) = GetThreadSafeProperty(txtLocalPort2, Function() txtLocalPort2.Text)
                        For i = 0 To 1
                            If .ListenPort(i) <> ParDOWN.ListenPort(i) Or forced Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        If fUp Then
                            stix = 0 : nit = 2
                            j = 0
                            i1 = 0
                            If .ListenPort(0).Length < 6 And .ListenPort(1).Length < 6 Then
                                For k = 0 To 1
                                    j1 = 0
                                    buffer = System.Text.Encoding.ASCII.GetBytes(.ListenPort(k))
                                    For j = i1 To i1 + .ListenPort(k).Length - 1
                                        bufValue(j) = buffer(j1)
                                        j1 += 1
                                    Next
                                    bufValue(j) = 0
                                    lng = buffer.Length + 1
                                    i1 += lng
                                Next
                                lng = i1
                            Else
                                bufValue(0) = 0 : bufValue(1) = 0
                                lng = 2
                            End If
                        End If
                    Case "GPcn"
                        ' The IP retry count is one byte; the factory value of 3 is sent as 03.
                        .retryCallGprs = CByte(GetThreadSafeProperty(txtRetryIp, Function() txtRetryIp.Text))
                        If .retryCallGprs <> ParDOWN.retryCallGprs Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .retryCallGprs
                            lng = 1
                            fUp = True
                        End If
                    Case "TCPH"
                        ' The LAN host address is read as text with no checking of its form.
                        .IpLANHost = GetThreadSafeProperty(txtLanIp, Function() txtLanIp.Text)
                        If .IpLANHost <> ParDOWN.IpLANHost Or forced Then
                            stix = 0 : nit = 1
                            ' The same 40-character rule applies here as for the APN; TCPD, TCPG
                            ' and TCPM follow it too.
                            If .IpLANHost.Length < 41 Then
                                buffer = System.Text.Encoding.ASCII.GetBytes(.IpLANHost)
                                For j = 0 To .IpLANHost.Length - 1
                                    bufValue(j) = buffer(j)
                                Next
                                bufValue(j) = 0
                                lng = buffer.Length + 1
                            Else
                                bufValue(0) = 0 : bufValue(1) = 0
                                lng = 2
                            End If
                            fUp = True
                        End If
                    Case "TCPD"
                        ' TCPD packs the DNS text with the same 40-character limit and the same
                        ' two-zero fallback.
                        .IpLANDns = GetThreadSafeProperty(txtDns, Function() txtDns.Text)
                        If .IpLANDns <> ParDOWN.IpLANDns Or forced Then
                            stix = 0 : nit = 1
                            If .IpLANDns.Length < 41 Then
                                buffer = System.Text.Encoding.ASCII.GetBytes(.IpLANDns)
                                For j = 0 To .IpLANDns.Length - 1
                                    bufValue(j) = buffer(j)
                                Next
                                bufValue(j) = 0
                                lng = buffer.Length + 1
                            Else
                                bufValue(0) = 0 : bufValue(1) = 0
                                lng = 2
                            End If
                            fUp = True
                        End If
                    Case "TCPG"
                        ' TCPG packs the gateway text the same way.
                        .IpLANGateway = GetThreadSafeProperty(txtGateway, Function() txtGateway.Text)
                        If .IpLANGateway <> ParDOWN.IpLANGateway Or forced Then
                            stix = 0 : nit = 1
                            If .IpLANGateway.Length < 41 Then
                                buffer = System.Text.Encoding.ASCII.GetBytes(.IpLANGateway)
                                For j = 0 To .IpLANGateway.Length - 1
                                    bufValue(j) = buffer(j)
                                Next
                                bufValue(j) = 0
                                lng = buffer.Length + 1
                            Else
                                bufValue(0) = 0 : bufValue(1) = 0
                                lng = 2
                            End If
                            fUp = True
                        End If
                    Case "TCPM"
                        ' TCPM packs the subnet mask text the same way.
                        .IpLANMask = GetThreadSafeProperty(txtSubnet, Function() txtSubnet.Text)
                        If .IpLANMask <> ParDOWN.IpLANMask Or forced Then
                            stix = 0 : nit = 1
                            If .IpLANMask.Length < 41 Then
                                buffer = System.Text.Encoding.ASCII.GetBytes(.IpLANMask)
                                For j = 0 To .IpLANMask.Length - 1
                                    bufValue(j) = buffer(j)
                                Next
                                bufValue(j) = 0
                                lng = buffer.Length + 1
                            Else
                                bufValue(0) = 0 : bufValue(1) = 0
                                lng = 2
                            End If
                            fUp = True
                        End If
                    Case "WRKm"
                        ' SelectVector is rebuilt from zero each time, so device bits not shown on
                        ' this form are cleared.
                        .SelectVector = 0
                        ' Each ticked box ORs in its bit, and CByte keeps the vector to one byte.
                        ' A mask value above 255 would raise here.
                        If GetThreadSafeProperty(chkEthernet, Function() chkEthernet.Checked) Then .SelectVector = CByte(.SelectVector Or .mkUseLAN)
                        If GetThreadSafeProperty(chkMOTORE, Function() chkMOTORE.Checked) Then .SelectVector = CByte(.SelectVector Or .mkAbilitaMODEM)
                        If GetThreadSafeProperty(chkReset, Function() chkReset.Checked) Then .SelectVector = CByte(.SelectVector Or .mkResetModem)
                        ' Panel combo index 1 also sets mkProtoPerseo and mkTCP, which TCbt tests
                        ' later.
                        If GetThreadSafeProperty(cmbCentrale, Function() cmbCentrale.SelectedIndex) = 1 Then .SelectVector = CByte(.SelectVector Or .mkProtoPerseo Or .mkTCP)
                        ' The whole vector is compared. Clearing a bit that the form does not show
                        ' therefore counts as a change.
                        If .SelectVector <> ParDOWN.SelectVector Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .SelectVector
                            lng = 1
                            fUp = True
                        End If
                    ' This uses ParUP.SelectVector as WRKm last built it. If WRKm has not run in
                    ' this pass, the LAN and modem choice seen here is the older value.
                    Case "ALsm"
                        ' TxDiagnostiche is rebuilt from zero, so diagnostic bits that are not
                        ' handled below are cleared before the comparison.
                        .TxDiagnostiche = 0
                        ' The backup decision depends on the LAN bit and the modem bit of
                        ' SelectVector.
                        If ((.SelectVector And .mkUseLAN) > 0) Then
                            ' With both LAN and modem enabled, the backup flag is sent whatever
                            ' chkRiserva says.
                            If ((.SelectVector And .mkAbilitaMODEM) > 0) Then
                                .TxDiagnostiche = CByte(.mkTxRiserva)
                            Else
                                If GetThreadSafeProperty(chkRiserva, Function() chkRiserva.Checked) Then .TxDiagnostiche = .TxDiagnostiche Or .mkTxRiserva
                            End If
                        Else
                            If GetThreadSafeProperty(chkRiserva, Function() chkRiserva.Checked) Then .TxDiagnostiche = .TxDiagnostiche Or .mkTxRiserva
                        End If
                        ' Both branches of this test read the same two boxes. The LAN-down and
                        ' jammer flags therefore follow their ticks whatever chkCentrale shows.
                        If chkCentrale.Checked Then
                            If GetThreadSafeProperty(chkSendLan, Function() chkSendLan.Checked) Then .TxDiagnostiche = .TxDiagnostiche Or .mkTxLinkDown
                            If GetThreadSafeProperty(chkSendJammer, Function() chkSendJammer.Checked) Then .TxDiagnostiche = .TxDiagnostiche Or .mkTxJammDetect
                        Else
                            If GetThreadSafeProperty(chkSendLan, Function() chkSendLan.Checked) Then .TxDiagnostiche = .TxDiagnostiche Or .mkTxLinkDown
                            If GetThreadSafeProperty(chkSendJammer, Function() chkSendJammer.Checked) Then .TxDiagnostiche = .TxDiagnostiche Or .mkTxJammDetect
                        End If
                        ' 4G units never get the jammer flag, even when it is ticked.
                        If Tipo4G Then
                            .TxDiagnostiche = .TxDiagnostiche And Not .mkTxJammDetect
                        End If
                        ' The deregistration flag is cleared first and set again only when DEREG
                        ' is on and the box is ticked.
                        .TxDiagnostiche = .TxDiagnostiche And Not .mkTxDeregistrato
                        If DEREG Then
                            If GetThreadSafeProperty(chkDeregistrato, Function() chkDeregistrato.Checked) Then
                                .TxDiagnostiche = .TxDiagnostiche Or .mkTxDeregistrato
                            End If
                        End If

                        ' The rebuilt byte is sent whole whenever any of its bits differs from
                        ' ParDOWN.
                        If .TxDiagnostiche <> ParDOWN.TxDiagnostiche Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .TxDiagnostiche
                            lng = 1
                            fUp = True
                        End If
                    Case "TCbt"
                        If GetThreadSafeProperty(chkLanAlwaysOn, Function() chkLanAlwaysOn.Checked) Then .RadioFaro(0) = 0
                        ' CShort raises for empty keep-alive text. The LAN keep-alive box must
                        ' therefore hold a number, even "0", for TCbt to upload.
                        .RadioFaro(0) = CShort(GetThreadSafeProperty(txtLanKeepAlive, Function() txtLanKeepAlive.Text))
                        ' A LAN keep-alive above 0 zeroes the LAN queue and connection times in
                        ' ParUP. DTTO reads timMaxConnection(0) again from its text box, so this
                        ' zero lasts only until DTTO runs again.
                        If .RadioFaro(0) > 0 Then
                            .timQueue(0) = 0
                            .timMaxConnection(0) = 0
                        End If
                        ' The GPRS keep-alive is read the same way and is also what DTTO and CNTO
                        ' test when they decide to encode the GPRS times.
                        .RadioFaro(1) = CShort(GetThreadSafeProperty(txtGprsKeepAlive, Function() txtGprsKeepAlive.Text))
                        ' Under the Perseo protocol the LAN keep-alive is forced to the GPRS one,
                        ' and the LAN text box is rewritten to show that value.
                        If ((.SelectVector And .mkProtoPerseo) > 0) Then
                            .RadioFaro(0) = .RadioFaro(1)
                            myClsSafeSet.SetProperty(txtLanKeepAlive, "Text", .RadioFaro(1).ToString())
                        End If
                        ' Slot 2 is set to zero, so a nonzero slot 2 in ParDOWN counts as a
                        ' change.
                        .RadioFaro(2) = 0
                        ' Only the three keep-alive slots are compared. The zeroed LAN queue and
                        ' connection times in ParUP do not trigger this upload by themselves.
                        For i = 0 To 2
                            If .RadioFaro(i) <> ParDOWN.RadioFaro(i) Or forced Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        If fUp Then
                            stix = 0 : nit = 2
                            j = 0
                            i1 = 0
                            ' Three 16-bit little-endian words are sent, 6 bytes in all; slot 2 is
                            ' always 0.
                            For i = 0 To 2
                                ' A LAN keep-alive of 60 with GPRS 180 gives 3C 00 B4 00 00 00.
                                bufValue(j) = CByte(.RadioFaro(i) Mod 256)
                                bufValue(j + 1) = CByte(.RadioFaro(i) \ 256)
                                j += 2
                            Next
                            lng = 6
                        End If
                    Case "INMd"
                        For i = 0 To 63
                            ' INMd compares all 64 input modes, whatever nLabelZone is.
                            If .InputMode(i) <> ParDOWN.InputMode(i) Or forced Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        If fUp Then
                            stix = 0 : nit = nLabelZone
                            ' 64 one-byte entries are copied, with lng from nLabelZone; INFn and
                            ' INEE do the same.
                            For i = 0 To 63
                                ' Each mode is one byte. With the factory values, inputs 0 to 15
                                ' are sent as 01 and the rest as 00.
                                bufValue(i) = .InputMode(i)
                            Next
                            lng = nLabelZone
                        End If
                    Case "INFn"
                        For i = 0 To 63
                            ' INFn compares and copies the 64 input functions in the same one-byte
                            ' layout as INMd.
                            If .InputFunction(i) <> ParDOWN.InputFunction(i) Or forced Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        If fUp Then
                            stix = 0 : nit = nLabelZone
                            For i = 0 To 63
                                bufValue(i) = .InputFunction(i)
                            Next
                            lng = nLabelZone
                        End If
                    Case "INEE"
                        For i = 0 To 63
                            ' INEE compares and copies the 64 AND-group values in the same layout.
                            If .InputAnded(i) <> ParDOWN.InputAnded(i) Or forced Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        If fUp Then
                            stix = 0 : nit = nLabelZone
                            For i = 0 To 63
                                bufValue(i) = .InputAnded(i)
                            Next
                            lng = nLabelZone
                        End If
                    Case "INFg"
                        For i = 0 To 63
                            ' The input flags are 16-bit values, so they are packed as words
                            ' rather than bytes.
                            If .InputFlags(i) <> ParDOWN.InputFlags(i) Or forced Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        If fUp Or forced Then
                            stix = 0 : nit = nLabelZone
                            j = 0
                            i1 = 0
                            ' Each zone takes 2 little-endian bytes, 128 bytes for all 64.
                            For i = 0 To 63
                                ' A flag word above 65535 gives a high byte above 255, and CByte
                                ' raises.
                                bufValue(j) = CByte(.InputFlags(i) Mod 256)
                                bufValue(j + 1) = CByte(.InputFlags(i) \ 256)
                                j += 2
                            Next
                            lng = 128
                        End If
                    Case "INNm"
                        For i = 0 To 63
                            ' Zone names are compared in full. A change after the sixteenth
                            ' character still triggers an upload, even though those characters are
                            ' never sent.
                            If .ZoneName(i) <> ParDOWN.ZoneName(i) Or forced Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        If fUp Then
                            stix = 0 : nit = nLabelZone
                            j = 0
                            i1 = 0
                            Dim length As Integer = 0
                            For i = 0 To 63
                                j1 = 0
                                ' There is no ReDim here, so the caller's bufValue must hold up to
                                ' 1088 bytes. For example, "PORTA" packs as 50 4F 52 54 41 00 and
                                ' takes 6 bytes.
                                buffer = System.Text.Encoding.ASCII.GetBytes(.ZoneName(i))
                                ' Zone names are cut to 16 bytes plus a zero, so each takes 1 to
                                ' 17 bytes and 64 names take up to 1088.
                                length = buffer.Length : If buffer.Length > 16 Then length = 16
                                For j = i1 To i1 + length - 1
                                    bufValue(j) = buffer(j1)
                                    j1 += 1
                                Next
                                bufValue(j) = 0
                                lng = length + 1
                                i1 += lng
                            Next
                            lng = i1
                        End If
                    ' AMAs matches its own empty case and returns False, so it does not reach
                    ' AMEn.
                    Case "AMAs"
                    Case "AMEn"
                        ' The entry delay is converted implicitly from the text, so non-numeric
                        ' text raises and ends the tag.
                        .timEntry = GetThreadSafeProperty(txtTimeIn, Function() txtTimeIn.Text)
                        If .timEntry <> ParDOWN.timEntry Or forced Then
                            stix = 0 : nit = 1
                            ' Sent as 4 bytes in machine order; AMEx below does the same for the
                            ' exit time.
                            buffer = BitConverter.GetBytes(.timEntry)
                            For i = 0 To buffer.Length - 1
                                bufValue(i) = buffer(i)
                            Next
                            lng = 4
                            fUp = True
                        End If
                    Case "AMEx"
                        ' The exit delay is read and sent the same way as the entry delay, as 4
                        ' bytes with lng 4.
                        .timExit = GetThreadSafeProperty(txtTimeOut, Function() txtTimeOut.Text)
                        If .timExit <> ParDOWN.timExit Or forced Then
                            stix = 0 : nit = 1
                            buffer = BitConverter.GetBytes(.timExit)
                            For i = 0 To buffer.Length - 1
                                bufValue(i) = buffer(i)
                            Next
                            lng = 4
                            fUp = True
                        End If
                    Case "ARMk"
                        ' The change test covers 2G units only.
                        If Tipo2G Then
                            For i = 0 To 63
                                If .maskAreaA(i) <> ParDOWN.maskAreaA(i) Or forced Then
                                    fUp = True
                                    Exit For
                                End If
                            Next
                            If Not fUp Then
                                For i = 0 To 63
                                    If .maskAreaB(i) <> ParDOWN.maskAreaB(i) Or forced Then
                                        fUp = True
                                        Exit For
                                    End If
                                Next
                            End If
                            If Not fUp Then
                                For i = 0 To 63
                                    If .maskAreaC(i) <> ParDOWN.maskAreaC(i) Or forced Then
                                        fUp = True
                                        Exit For
                                    End If
                                Next
                            End If
                        End If
                        ' On 2G the three 64-byte masks go back to back, A then B then C, for 192
                        ' bytes.
                        If (fUp Or forced) And Tipo2G Then
                            stix = 0 : nit = 3
                            j = 0
                            For i = 0 To 63
                                ' Each mask entry is one byte. With the factory masks of 1, all
                                ' 192 bytes are 01.
                                bufValue(j) = .maskAreaA(i)
                                j += 1
                            Next
                            For i = 0 To 63
                                bufValue(j) = .maskAreaB(i)
                                j += 1
                            Next
                            For i = 0 To 63
                                bufValue(j) = .maskAreaC(i)
                                j += 1
                            Next
                            lng = 192
                            fUp = True
                        ElseIf Tipo4G Then
                            stix = 0 : nit = 1
                            j = 0
                            For i = 0 To 63
                                ' All 64 bytes are set to 1, but lng is nLabelZone, so only the
                                ' first nLabelZone of them form the payload.
                                bufValue(j) = 1
                                j += 1
                            Next
                            fUp = True
                            lng = nLabelZone
                        End If
                    Case "ALMt"
                        ' Which box is read depends on the unit type, but both feed the same
                        ' field; ALMp and ALMc work the same way.
                        If Tipo2G Then
                            ' On 2G units the cycle box supplies the siren time, and on other
                            ' units the alarm box does.
                            .timSirena = CByte(GetThreadSafeProperty(txtCycle, Function() txtCycle.Text))
                        Else
                            .timSirena = CByte(GetThreadSafeProperty(txtAllarme, Function() txtAllarme.Text))
                        End If
                        If .timSirena <> ParDOWN.timSirena Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .timSirena
                            lng = 1
                            fUp = True
                        End If
                    Case "ALMp"
                        If Tipo2G Then
                            ' The pause time follows the same unit-type choice as ALMt and is sent
                            ' as one byte.
                            .timPausa = CByte(GetThreadSafeProperty(txtPause, Function() txtPause.Text))
                        Else
                            .timPausa = CByte(GetThreadSafeProperty(txtSmetti, Function() txtSmetti.Text))
                        End If
                        If .timPausa <> ParDOWN.timPausa Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .timPausa
                            lng = 1
                            fUp = True
                        End If
                    Case "ALMc"
                        If Tipo2G Then
                            ' The cycle count follows the same unit-type choice and is sent as one
                            ' byte.
                            .Cicli = CByte(GetThreadSafeProperty(txtMaxCycle, Function() txtMaxCycle.Text))
                        Else
                            .Cicli = CByte(GetThreadSafeProperty(txtAlGiorno, Function() txtAlGiorno.Text))
                        End If
                        If .Cicli <> ParDOWN.Cicli Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .Cicli
                            lng = 1
                            fUp = True
                        End If
                    Case "TPMd"
                        ' The default is normally open. If both radio buttons read checked,
                        ' normally closed wins because it is tested last.
                        .TamperMode = CByte(.NormalOpen)
                        ' These radio buttons are read directly rather than through
                        ' GetThreadSafeProperty, and so are the tamper check boxes in TPFg.
                        If rbNoTamper.Checked Then .TamperMode = CByte(.Disabled)
                        If rbTamperClose.Checked Then .TamperMode = CByte(.NormalClose)
                        ' The tamper mode is one byte, taken from the NormalOpen, Disabled or
                        ' NormalClose values of ParUP.
                        If .TamperMode <> ParDOWN.TamperMode Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .TamperMode
                            lng = 1
                            fUp = True
                        End If
                    Case "TPFg"
                        ' TamperFlag is rebuilt from zero, so only the five mask bits set here can
                        ' be sent.
                        .TamperFlag = 0
                        ' Each ticked box ORs one mask into a 16-bit value. CUShort raises if a
                        ' mask does not fit in 16 bits.
                        If chkTxTamperAlarm.Checked Then .TamperFlag = CUShort(.TamperFlag Or .mkTxComparsa)
                        If chkTxTamperRestore.Checked Then .TamperFlag = CUShort(.TamperFlag Or .mkTxRipristino)
                        If chkTamperSirInt.Checked Then .TamperFlag = CUShort(.TamperFlag Or .mkGoSirenInt)
                        If chkTamperSirExt.Checked Then .TamperFlag = CUShort(.TamperFlag Or .mkGoSirenExt)
                        If chkTamperRelay.Checked Then .TamperFlag = CUShort(.TamperFlag Or .mkSetRelay)
                        ' Because the flag is rebuilt from zero, a stored value with other bits
                        ' set, such as the factory value of 49152, counts as changed once TPFg
                        ' runs.
                        If .TamperFlag <> ParDOWN.TamperFlag Or forced Then
                            stix = 0 : nit = 1
                            ' The flag goes out as a little-endian word. For example, 49152 would
                            ' be sent as 00 C0.
                            bufValue(0) = CByte(.TamperFlag Mod 256)
                            bufValue(1) = CByte(.TamperFlag \ 256)
                            lng = 2
                            fUp = True
                        End If
                    Case "SNBl"
                        ' The buzzer level is one byte. The factory level of 1 is sent as 01.
                        .Buzzer = CByte(GetThreadSafeProperty(txtLevelBuzz, Function() txtLevelBuzz.Text))
                        If .Buzzer <> ParDOWN.Buzzer Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .Buzzer
                            lng = 1
                            fUp = True
                        End If
                    Case "SNSl"
                        ' The siren level is one byte. The factory level of 8 is sent as 08.
                        .Sirena = CByte(GetThreadSafeProperty(txtLevelSir, Function() txtLevelSir.Text))
                        If .Sirena <> ParDOWN.Sirena Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .Sirena
                            lng = 1
                            fUp = True
                        End If
                    ' WSTy, WSMo, WSLk and WSBt each match their own empty case and return False;
                    ' none of them reaches INAc.
                    Case "WSTy"
                    Case "WSMo"
                    Case "WSLk"
                    Case "WSBt"
                    ' INAc compares the contact IDs of all 64 zones and sends them as words.
                    Case "INAc"
                        For i = 0 To 63
                            If .ContactId(i) <> ParDOWN.ContactId(i) Or forced Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        ' With the factory contact ID of 130 on every zone, each pair of bytes is
                        ' 82 00.
                        If fUp Or forced Then
                            stix = 0 : nit = CByte(nLabelZone)
                            j = 0
                            For i = 0 To 63
                                ' Each zone takes 2 little-endian bytes.
                                bufValue(j) = CByte(.ContactId(i) Mod 256)
                                bufValue(j + 1) = CByte(.ContactId(i) \ 256)
                                j += 2
                            Next
                            lng = 128
                        End If
                    Case "SMUt"
                        For i = 0 To 7
                            ' The SMS numbers are taken from ParUP as they stand. This tag reads
                            ' no text box.
                            If .UserSmsPhone(i) <> ParDOWN.UserSmsPhone(i) Or forced Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        If fUp Then
                            stix = 0 : nit = 8
                            j = 0
                            i1 = 0
                            Dim length As Integer = 0
                            For i = 0 To 7
                                j1 = 0
                                ' For example, "12345" gives 31 32 33 34 35 00 and takes 6 bytes.
                                ' There is no ReDim, so the caller's bufValue must hold up to 200
                                ' bytes.
                                buffer = System.Text.Encoding.ASCII.GetBytes(.UserSmsPhone(i))
                                ' Phone numbers are cut to 24 bytes plus a zero, so each takes 1
                                ' to 25 bytes and eight take up to 200.
                                length = buffer.Length : If buffer.Length > 24 Then length = 24
                                For j = i1 To i1 + length - 1
                                    bufValue(j) = buffer(j1)
                                    j1 += 1
                                Next
                                bufValue(j) = 0
                                lng = length + 1
                                i1 += lng
                            Next
                            lng = i1
                        End If
                    Case "SMUf"
                        For i = 0 To 7
                            ' The eight SMS flag words are compared as whole values.
                            If .flagUserSms(i) <> ParDOWN.flagUserSms(i) Or forced Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        If fUp Then
                            stix = 0 : nit = 8
                            ReDim buffer(3) : j1 = 0 : i1 = 0
                            For i = 0 To 7
                                ' Each user's flags go out as 4 bytes in machine order at offset 4
                                ' × index, 32 bytes in all; lng is nlblOut.
                                buffer = BitConverter.GetBytes(.flagUserSms(i))
                                i1 = 0
                                Do
                                    ' j1 advances by 4 per user, so user 3's flags start at byte
                                    ' 12.
                                    bufValue(j1 + i1) = buffer(i1)
                                    i1 += 1
                                Loop Until i1 > 3
                                j1 += 4
                            Next
                            lng = nlblOut
                        End If
                    Case "SMU4"
                        ' SMU4 is the four-hour SMS limit, one byte; SMU2 and SMU3 follow for the
                        ' 24-hour and 30-day limits.
                        .MaxSmsUsers4H = CByte(GetThreadSafeProperty(txtSms4h, Function() txtSms4h.Text))
                        If .MaxSmsUsers4H <> ParDOWN.MaxSmsUsers4H Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .MaxSmsUsers4H
                            lng = 1
                            fUp = True
                        End If
                    Case "SMU2"
                        .MaxSmsUsers24H = CByte(GetThreadSafeProperty(txtSms24h, Function() txtSms24h.Text))
                        If .MaxSmsUsers24H <> ParDOWN.MaxSmsUsers24H Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .MaxSmsUsers24H
                            lng = 1
                            fUp = True
                        End If
                    Case "SMU3"
                        .MaxSmsUsers30G = CByte(GetThreadSafeProperty(txtSms30g, Function() txtSms30g.Text))
                        If .MaxSmsUsers30G <> ParDOWN.MaxSmsUsers30G Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .MaxSmsUsers30G
                            lng = 1
                            fUp = True
                        End If
                    Case "SMcn"
                        ' The credit phone text is compared before it is cut. A change after the
                        ' 24th character still uploads the cut text.
                        .CreditPhone = GetThreadSafeProperty(txtGestore, Function() txtGestore.Text)
                        If .CreditPhone <> ParDOWN.CreditPhone Or forced Then
                            stix = 0 : nit = 1
                            buffer = System.Text.Encoding.ASCII.GetBytes(.CreditPhone)
                            ' Text is cut to 24 bytes. After the loop j equals j1, so the zero
                            ' lands just past the text. Empty text sends a lone zero with lng 1.
                            j1 = buffer.Length
                            If j1 > 24 Then j1 = 24
                            For j = 0 To j1 - 1
                                bufValue(j) = buffer(j)
                            Next
                            bufValue(j) = 0
                            lng = j1 + 1
                            fUp = True
                        End If
                    Case "SMct"
                        ' The credit text is compared before it is cut to 40 bytes, and it uses
                        ' the same terminator placement as SMcn.
                        .CreditText = GetThreadSafeProperty(txtCreditText, Function() txtCreditText.Text)
                        If .CreditText <> ParDOWN.CreditText Or forced Then
                            stix = 0 : nit = 1
                            buffer = System.Text.Encoding.ASCII.GetBytes(.CreditText)
                            j1 = buffer.Length
                            ' The credit text is capped at 40 bytes plus a zero.
                            If j1 > 40 Then j1 = 40
                            For j = 0 To j1 - 1
                                bufValue(j) = buffer(j)
                            Next
                            bufValue(j) = 0
                            lng = j1 + 1
                            fUp = True
                        End If
                    Case "SMcd"
                        ' The credit interval is one byte with the usual CByte rules.
                        .CreditInterval = CByte(GetThreadSafeProperty(txtNumDay, Function() txtNumDay.Text))
                        If .CreditInterval <> ParDOWN.CreditInterval Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .CreditInterval
                            lng = 1
                            fUp = True
                        End If
                    ' WSID matches its own empty case and returns False; INtg is handled
                    ' separately below.
                    Case "WSID"
                    Case "INtg"
                        ' The switch frequency is one byte. The factory value of 10 is sent as 0A.
                        .FrequencySwitch = CByte(GetThreadSafeProperty(txtNumSwitch, Function() txtNumSwitch.Text))
                        If .FrequencySwitch <> ParDOWN.FrequencySwitch Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .FrequencySwitch
                            lng = 1
                            fUp = True
                        End If
                    Case "THPw"
                        ' The installer password is compared in full. A change after the sixth
                        ' character still uploads the first six.
                        .InstallPassword = GetThreadSafeProperty(txtPwdInstallatore, Function() txtPwdInstallatore.Text)
                        If .InstallPassword <> ParDOWN.InstallPassword Or forced Then
                            stix = 0 : nit = 1
                            buffer = System.Text.Encoding.ASCII.GetBytes(.InstallPassword)
                            j1 = buffer.Length
                            ' The installer password is capped at 6 bytes plus a zero.
                            If j1 > 6 Then j1 = 6
                            For j = 0 To j1 - 1
                                bufValue(j) = buffer(j)
                            Next
                            bufValue(j) = 0
                            lng = j1 + 1
                            fUp = True
                        End If
                    Case "THFg"
                        ' A difference in InstallFlag sets stix and nit but leaves fUp False. THFg
                        ' therefore always returns False, and nothing is uploaded for it.
                        If .InstallFlag <> ParDOWN.InstallFlag Or forced Then
                            stix = 0 : nit = 1
                            fUp = False
                        End If
                    Case "VXUt"
                        For i = 0 To 1
                            ' The two voice numbers are taken from ParUP as they stand and packed
                            ' like the SMS numbers, each cut to 24 bytes plus a zero.
                            If .UserVoicePhone(i) <> ParDOWN.UserVoicePhone(i) Or forced Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        If fUp Then
                            stix = 0 : nit = 2
                            j = 0
                            i1 = 0
                            Dim length As Integer = 0
                            For i = 0 To 1
                                j1 = 0
                                buffer = System.Text.Encoding.ASCII.GetBytes(.UserVoicePhone(i))
                                length = buffer.Length : If buffer.Length > 24 Then length = 24
                                For j = i1 To i1 + length - 1
                                    bufValue(j) = buffer(j1)
                                    j1 += 1
                                Next
                                bufValue(j) = 0
                                lng = length + 1
                                i1 += lng
                            Next
                            lng = i1
                        End If

                    Case "VXCE"
                        ' VXCE, VXtr, VXrp and VXMS take the value already in ParUP rather than
                        ' reading the form.
                        If .UserVoiceFlag <> ParDOWN.UserVoiceFlag Or forced Then
                            stix = 0 : nit = 1

                            ' The voice flag goes out in machine order, with lng fixed at 4.
                            buffer = BitConverter.GetBytes(.UserVoiceFlag)
                            For i = 0 To buffer.Length - 1
                                bufValue(i) = buffer(i)
                            Next
                            lng = 4
                            fUp = True
                        End If
                    Case "VXtr"
                        ' The voice retry count is one byte, so a value above 255 raises when it
                        ' is stored in bufValue.
                        If .NumRetryVoice <> ParDOWN.NumRetryVoice Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .NumRetryVoice
                            lng = 1
                            fUp = True
                        End If
                    Case "VXrp"
                        ' The message repeat count is one byte, under the same rule.
                        If .NumRepeatMsg <> ParDOWN.NumRepeatMsg Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .NumRepeatMsg
                            lng = 1
                            fUp = True
                        End If
                    Case "VXMS"
                        ' The voice message is compared in full before it is cut to nLabelZone
                        ' bytes.
                        If .TextMsgVoice <> ParDOWN.TextMsgVoice Or forced Then
                            stix = 0 : nit = 1
                            buffer = System.Text.Encoding.ASCII.GetBytes(.TextMsgVoice)
                            j1 = buffer.Length
                            ' The message is capped at nLabelZone bytes plus a zero.
                            If j1 > nLabelZone Then j1 = nLabelZone
                            For j = 0 To j1 - 1
                                bufValue(j) = buffer(j)
                            Next
                            bufValue(j) = 0
                            lng = j1 + 1
                            fUp = True
                        End If
                    Case "VXum"
                        ' Each call toggles orderRxTxSplit, so successive calls alternate between
                        ' messages 0 to 31 and messages nlblOut to nlblOut + 31. The toggle
                        ' happens even when nothing is sent.
                        stix = 0 : nit = nlblOut
                        ' stix is both the index of the first message sent and the start of the
                        ' compared block. The device therefore receives the second block at index
                        ' nlblOut.
                        If .orderRxTxSplit = 1 Then
                            stix = nlblOut : nit = nlblOut
                            .orderRxTxSplit = 0
                        Else
                            .orderRxTxSplit = 1
                        End If
                        Dim length As Integer = 0
                        Dim lengthP As Integer = 0
                        length = .TextUserMessage(0).Length
                        lengthP = ParDOWN.TextUserMessage(0).Length
                        Dim fDiff As Boolean = ParDOWN.TextUserMessage(0) <> .TextUserMessage(0)
                        ' The message arrays need at least stix plus 32 entries, or the index
                        ' raises and the catch returns False.
                        For i = 0 To 31
                            ' Only the 32 messages of the current block are compared, so a change
                            ' in the other block waits for the next call.
                            If .TextUserMessage(i + stix) <> ParDOWN.TextUserMessage(i + stix) Or forced Then
                                fUp = True
                                Exit For
                            End If
                        Next
                        If fUp Then
                            j = 0
                            i1 = 0
                            Dim length1 As Integer = 0
                            ' Whichever block is sent, its packing starts at byte 0 of bufValue.
                            ' There is no ReDim here, so the caller's buffer must hold up to 1280
                            ' bytes.
                            For i = stix To stix + 31
                                j1 = 0
                                ' For example, "ALLARME" gives 7 bytes and a zero, so it takes 8
                                ' bytes.
                                buffer = System.Text.Encoding.ASCII.GetBytes(.TextUserMessage(i))
                                ' Each message is cut to 39 bytes plus a zero byte, so it takes at
                                ' most 40 bytes and a block of 32 takes at most 1280.
                                length1 = buffer.Length : If buffer.Length > 39 Then length1 = 39
                                For j = i1 To i1 + length1 - 1
                                    bufValue(j) = buffer(j1)
                                    j1 += 1
                                Next
                                bufValue(j) = 0
                                lng = length1 + 1
                                i1 += lng
                            Next
                            lng = i1
                        End If
                    Case "CMMd"
                        ' The value is read as text and converted with CByte, so the usual
                        ' one-byte range and rounding apply.
                        Dim sX As String = InvokeGet(txtCMMd, Function(tb As TextBox) tb.Text)
                        .waitCMMd = CByte(sX)
                        If .waitCMMd <> ParDOWN.waitCMMd Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .waitCMMd
                            lng = 1
                            fUp = True
                        End If
                    Case "ITid"
                        Dim sX As String = InvokeGet(txtAccountIOT, Function(tb As TextBox) tb.Text)
                        Dim i16 As Integer = 0
                        ' The account is hex text: "1A2B" gives 6699, sent as 2B 1A, and empty
                        ' text gives 0. Non-hex text or a value above FFFF raises, and the catch
                        ' returns False.
                        If sX <> "" Then i16 = Convert.ToInt32(sX, 16)
                        ' Convert.ToInt32 with base 16 accepts up to eight hex digits. A result
                        ' above 65535 then makes CUShort raise.
                        .Code_ITid = CUShort(i16)
                        ' The text is mirrored into txtcid before the change test, so this happens
                        ' even when nothing is uploaded.
                        myClsSafeSet.SetProperty(txtcid, "Text", txtAccountIOT.Text)
                        If .Code_ITid <> ParDOWN.Code_ITid Or forced Then
                            stix = 0 : nit = 1
                            ' The low byte goes first. The account 1A2B is sent as 2B 1A.
                            bufValue(0) = .Code_ITid Mod 256
                            bufValue(1) = .Code_ITid \ 256
                            lng = 2
                            fUp = True
                        End If
                    Case "ITen"
                        .Enable_ITen = 0
                        ' Unticking chkIOT sends zero, whatever chkIOTSempre shows.
                        If GetThreadSafeProperty(chkIOT, Function() chkIOT.Checked) Then
                            ' A55A hex enables, 5AA5 enables with the always option, and 0
                            ' disables. The low byte goes first, so A55A is sent as 5A A5.
                            .Enable_ITen = &HA55A
                            If GetThreadSafeProperty(chkIOTSempre, Function() chkIOTSempre.Checked) Then .Enable_ITen = &H5AA5
                        End If
                        If .Enable_ITen <> ParDOWN.Enable_ITen Or forced Then
                            stix = 0 : nit = 1
                            ' The low byte goes first. 5AA5 is therefore sent as A5 5A.
                            bufValue(0) = .Enable_ITen Mod 256
                            bufValue(1) = .Enable_ITen \ 256
                            lng = 2
                            fUp = True
                        End If

                    Case "ITmd"
                        Dim sX As String = InvokeGet(txtMaxDay, Function(tb As TextBox) tb.Text)
                        ' CShort raises for non-numeric text and for values outside -32768 to
                        ' 32767; ITmz and ITcz below do the same.
                        .Msg_ITmd = CShort(sX)
                        If .Msg_ITmd <> ParDOWN.Msg_ITmd Or forced Then
                            stix = 0 : nit = 1
                            ' A negative value gives a negative remainder from Mod. Storing that
                            ' remainder in a byte raises, so negative entries end the tag with
                            ' False. ITmz and ITcz behave the same way.
                            bufValue(0) = .Msg_ITmd Mod 256
                            bufValue(1) = .Msg_ITmd \ 256
                            lng = 2
                            fUp = True
                        End If
                    Case "ITmz"
                        Dim sX As String = InvokeGet(txtFiltroIOT, Function(tb As TextBox) tb.Text)
                        ' The IoT filter mask is read and sent as a 16-bit value, low byte first.
                        .Mask_ITmz = CShort(sX)
                        If .Mask_ITmz <> ParDOWN.Mask_ITmz Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .Mask_ITmz Mod 256
                            bufValue(1) = .Mask_ITmz \ 256
                            lng = 2
                            fUp = True
                        End If
                    Case "ITcz"
                        Dim sX As String = InvokeGet(txtMaxiOTz, Function(tb As TextBox) tb.Text)
                        ' The IoT count is read and sent the same way. For example, 140 is sent as
                        ' 8C 00.
                        .count_ITcz = CShort(sX)
                        If .count_ITcz <> ParDOWN.count_ITcz Or forced Then
                            stix = 0 : nit = 1
                            bufValue(0) = .count_ITcz Mod 256
                            bufValue(1) = .count_ITcz \ 256
                            lng = 2
                            fUp = True
                        End If
                End Select
            Catch ex As Exception
                ' Any conversion or index error inside a tag lands here. The tag is reported as
                ' unchanged and nothing is uploaded, but ParUP and the ByRef outputs keep whatever
                ' was written before the error.
                fUp = False
            End Try
            If fUp Then
                fUp = fUp
                ix = ix
            ElseIf forced Then
                fUp = forced
                forced = forced
            End If
        End With
        ' The caller receives False both for an unchanged value and for a failed conversion, and
        ' it cannot tell the two apart from the result alone.
        Return fUp
    End Function
End Class
