' Builds outgoing binary frames and checks incoming ones. CreaMsg fills a caller-supplied buffer
' with four parts: a header (start bytes, channel or length, a 32-bit code and the command
' character), a payload that depends on the command, and a four-byte CRC slot. It then computes
' the CRC over the frame and, for most commands, encrypts the frame in place through clsCripto.
' CheckHeaderAndCrc runs that path backwards on a received buffer: it decrypts, recomputes the CRC
' and compares. CheckValidResponce then matches the echoed command and the four-byte target name.
Imports System.IO.Ports
Imports System.Text
Public Class clsMsg


    ''' <summary>
    ''' msg must already be large enough for the whole frame, and lng returns its total length. Any
    ''' exception, such as a buffer that is too small or a missing TargetName or TargetValue that
    ''' the command needs, makes the function return False instead of throwing.
    ''' </summary>
    Public Function CreaMsg(ByRef msg() As Byte,
                            ByRef lng As Integer,
                            ByVal command As Char,
                            ByVal chan As Byte,
                            ByRef code As UInteger,
                            ByRef ident() As Byte,
                            ByRef kown() As Byte,
                            ByRef krem() As Byte,
                            ByVal proto As Integer,
                            Optional ByVal start_t As Integer = 0,
                            Optional ByVal end_t As Integer = 0,
                            Optional ByVal TargetName() As Byte = Nothing,
                            Optional ByRef TargetValue() As Byte = Nothing,
                            Optional ByRef target() As clsMyTarget.obj = Nothing,
                            Optional ByVal kRx() As Byte = Nothing,
                            Optional ByVal ixstart As Integer = 0,
                            Optional numit As Integer = 1) As Boolean
        Try
            Dim inn_msg As Integer = 0
            Dim tt(3) As Byte
            Dim ofs As Integer = 0
            msg(0) = 22
            msg(1) = chan
            ' With proto 3 or the "?" command the header grows by three bytes. It holds two fixed
            ' start bytes, a 16-bit length (low byte first) in msg(2..3) that the command case
            ' fills in later, and a zero byte. Every later field shifts by ofs = 3, so the code
            ' sits at 5..8, the command at 9 and the payload starts at 10.
            If proto = 3 Or command = "?" Then
                msg(0) = 233
                msg(1) = 158
                msg(2) = 0
                msg(3) = 0
                msg(4) = 0
                ofs = 3
            End If
            ' The code bytes are copied in the byte order BitConverter produces on the running
            ' machine.
            tt = BitConverter.GetBytes(code)
            msg(2 + ofs) = tt(0)
            msg(3 + ofs) = tt(1)
            msg(4 + ofs) = tt(2)
            msg(5 + ofs) = tt(3)
            msg(6 + ofs) = Asc(command)
            lng = 7 + ofs
            inn_msg = 7 + ofs
            Dim SetMacAsCrip As Boolean = False
            Dim SetFromMacCrip As Boolean = True
            Dim indxCrc As Integer = 0
            Dim cc As clsCripto
            Select Case Asc(command)
                ' The payload is TargetValue copied as it is, followed by four zero bytes that
                ' reserve the CRC slot. For example, proto 3 with a 5-byte value gives lng = 10 +
                ' 5 + 4 = 19, so msg(2) = 19, msg(3) = 0 and the CRC goes at 15..18.
                Case Asc("H"), Asc("U"), Asc("u"), Asc("V"), Asc("v")
                    ' è il comando di massive-update Write/Execute
                    For a = 0 To TargetValue.Length - 1
                        msg(inn_msg + a) = TargetValue(a)
                        lng += 1
                    Next
                    inn_msg += TargetValue.Length
                    For a = 0 To 3
                        msg(inn_msg + a) = 0
                    Next
                    indxCrc = inn_msg
                    lng += 4
                    SetFromMacCrip = True
                    SetMacAsCrip = True
                    If proto = 3 Then
                        msg(2) = lng Mod 256
                        msg(3) = lng \ 256
                    End If
                    Exit Select
                ' This is a fixed 8-byte block: four name bytes, the start index, the byte count,
                ' and TargetValue's length as low and high bytes (zero when there is no value).
                ' ixstart and numit are narrowed to Byte, so a value above 255 overflows and the
                ' function returns False.
                Case Asc("W"), Asc("X")
                    msg(inn_msg) = TargetName(0)
                    msg(inn_msg + 1) = TargetName(1)
                    msg(inn_msg + 2) = TargetName(2)
                    msg(inn_msg + 3) = TargetName(3)
                    msg(inn_msg + 4) = ixstart  'index
                    msg(inn_msg + 5) = numit    ' numero dei Byte da Scrivere
                    If IsNothing(TargetValue) Then
                        msg(inn_msg + 6) = 0
                        msg(inn_msg + 7) = 0
                        ' Only "W" without a value adds one extra zero byte, so its empty block is
                        ' 9 bytes while "X" stays at 8.
                        If command = "W" Then
                            'la write col buffer è vuoto
                            msg(inn_msg + 8) = 0
                            inn_msg += 9
                            lng += 9
                        Else
                            inn_msg += 8
                            lng += 8
                        End If
                    Else
                        msg(inn_msg + 6) = TargetValue.Length Mod 256
                        msg(inn_msg + 7) = TargetValue.Length \ 256
                        inn_msg += 8
                        lng += 8
                    End If
                    If Not IsNothing(TargetValue) Then
                        For j = 0 To TargetValue.Length - 1
                            msg(inn_msg + j) = TargetValue(j)
                            lng += 1
                        Next
                        inn_msg += TargetValue.Length
                    End If
                    For a = 0 To 3
                        msg(inn_msg + a) = 0
                    Next
                    indxCrc = inn_msg
                    lng += 4
                    SetFromMacCrip = True
                    SetMacAsCrip = True
                    If proto = 3 Then
                        msg(2) = lng Mod 256
                        msg(3) = lng \ 256
                    End If
                    Exit Select
                Case Asc("R")
                    '
                    ' è la Read MAC sul Servizio richiesto
                    '
                    If end_t = 0 Then
                        msg(inn_msg) = TargetName(0)
                        msg(inn_msg + 1) = TargetName(1)
                        msg(inn_msg + 2) = TargetName(2)
                        msg(inn_msg + 3) = TargetName(3)
                        msg(inn_msg + 4) = ixstart  'index
                        msg(inn_msg + 5) = numit    ' numero dei Byte da leggere
                        msg(inn_msg + 6) = &HFF
                        msg(inn_msg + 7) = &H3
                        inn_msg += 8
                    Else
                        Try
                            Dim it As Integer

                            For it = start_t To end_t
                                msg(inn_msg) = target(it).subject(0)
                                msg(inn_msg + 1) = target(it).subject(1)
                                msg(inn_msg + 2) = target(it).subject(2)
                                msg(inn_msg + 3) = target(it).subject(3)
                                msg(inn_msg + 4) = target(it).index
                                msg(inn_msg + 5) = target(it).field
                                msg(inn_msg + 6) = &HFF
                                msg(inn_msg + 7) = &H3
                                inn_msg += 8
                            Next
                        Catch ex As Exception
                            Return False
                        End Try
                    End If
                    ' A zero terminator follows the entries, and lng is recomputed from inn_msg
                    ' rather than added to. For example, proto 3 with one entry gives 10 + 8 + 1 =
                    ' 19, plus 4 CRC bytes, so lng is 23.
                    msg(inn_msg) = 0
                    inn_msg += 1
                    indxCrc = inn_msg
                    lng = inn_msg + 4
                    If proto = 3 Then
                        msg(2) = lng Mod 256
                        msg(3) = lng \ 256
                    End If
                    SetFromMacCrip = True
                    SetMacAsCrip = True
                    Exit Select
                Case Asc("F")
                    ' è il comando di connessione al SERVIZIO destinazione
                    'K_rem e K_own sono i token per la Pairing
                    Exit Select
                Case Asc("@")
                    'è il comando di connessione al macC/ESP32 sorgente
                    SetFromMacCrip = True
                    ' SetMacAsCrip is False here, so this frame is never encrypted and only the
                    ' CRC covers it.
                    SetMacAsCrip = False
                    If ofs = 3 Then
                        ' In the extended header the second start byte is replaced by 64 for this
                        ' command only.
                        msg(1) = 64
                    End If
                    For i = inn_msg To inn_msg + 3
                        ' i - (7 + ofs) runs from 0 to 3 whatever the header size, so exactly
                        ' kown(0..3) is copied.
                        msg(i) = kown(i - (7 + ofs))
                    Next
                    inn_msg += 4
                    lng += 4
                    msg(inn_msg) = ident(0)
                    msg(inn_msg + 1) = ident(1)
                    msg(inn_msg + 2) = ident(2)
                    msg(inn_msg + 3) = ident(3)
                    inn_msg += 4
                    lng += 4
                    For i = 0 To 3
                        msg(inn_msg + i) = 0
                    Next
                    If proto = 3 Then
                        msg(2) = lng Mod 256
                        msg(3) = lng \ 256
                    End If
                    lng += 4
                    indxCrc = inn_msg
                    Exit Select
                Case Asc("?")
                    SetMacAsCrip = True
                    ' "?" always takes the extended header, so lng = 10 + 8 = 18. The CRC is
                    ' written into the last four of the eight zero bytes, after four bytes that
                    ' stay zero.
                    For i = 0 To 7
                        msg(inn_msg + i) = 0
                    Next
                    lng += 8
                    indxCrc = inn_msg + 4
                    If proto = 3 Or command = "?" Then
                        msg(2) = lng Mod 256
                        msg(3) = lng \ 256
                    End If
                    Exit Select
                Case Asc("+")
                    ' è il comando di connessione al macC/ESP32 destinazione
                    'K_rem e K_own sono i token per la Pairing
                    SetFromMacCrip = False
                    SetMacAsCrip = True
                    For i = 0 To 3
                        msg(inn_msg + i) = 0
                    Next
                    lng += 4
                    indxCrc = inn_msg
                    If proto = 3 Then
                        msg(2) = lng Mod 256
                        msg(3) = lng \ 256
                    End If
                    Exit Select
                Case Asc("#"), Asc("S"), Asc("T")
                    Exit Select
                Case Else
                    ' è il comando per i Test su connessioni
            End Select
            ' CalcCRC runs over all lng bytes while the CRC slot is still zero. The four bytes it
            ' leaves in tt are stored reversed, tt(3) first, at indxCrc, which matches the order
            ' CheckHeaderAndCrc compares in.
            cc = New clsCripto
            cc.CalcCRC(msg, tt, lng, False)
            msg(indxCrc) = tt(3)
            msg(indxCrc + 1) = tt(2)
            msg(indxCrc + 2) = tt(1)
            msg(indxCrc + 3) = tt(0)
            ' Encryption comes after the CRC, so the receiver must decrypt before verifying. kRx
            ' is set only when SetFromMacCrip is False.
            If SetMacAsCrip Then
                cc.setKey(krem, kown)
                If Not SetFromMacCrip Then
                    cc.kRx = kRx
                End If
                cc.Cifra(msg, lng, ident, proto, SetFromMacCrip)
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The command byte at 6 + ofs and the next four bytes are compared with the first four ASCII
    ''' bytes of target, where ofs is 0 or 3 as in CreaMsg's header. A target shorter than four
    ''' characters throws, because nothing here catches it.
    ''' </summary>
    Public Function CheckValidResponce(ByRef buf() As Byte, ByVal command As Char, ByVal target As String, ByVal ofs As Integer) As Boolean
        Dim tt() As Byte = System.Text.Encoding.ASCII.GetBytes(target)

        If buf(6 + ofs) <> Asc(command) Then
            Return False
        Else
            For i = 0 To 3
                If tt(i) <> buf(7 + ofs + i) Then
                    Return False
                End If
            Next
        End If
        Return True
    End Function
    Public Function CheckHeaderAndCrc(ByRef buf() As Byte, ByVal K_own() As Byte, ByVal K_rem() As Byte, ByVal I_dent() As Byte, ByVal proto As Integer) As Boolean
        Try
            Dim ret As Boolean = False
            ' Only the two start values CreaMsg writes (22 and 233) are accepted, and any other
            ' first byte returns False.
            If buf(0) = &H16 Or buf(0) = &HE9 Then
                Dim iCRC(3) As Byte
                Dim cc As New clsCripto
                ' Decryption works in place on the whole buffer, so buf stays changed even when
                ' the check fails.
                cc.Decifra(buf, proto, K_own, K_rem, buf.Length, I_dent)
                Array.Copy(buf, buf.Length - 8, iCRC, 0, 4)
                ' The CRC is recomputed over all but the last four bytes, and its boolean result
                ' gates the byte comparison that follows.
                ret = cc.CalcCRC(buf, iCRC, buf.Length - 4, False)
                If ret Then
                    For i = 0 To 3
                        ' iCRC(0..3) is compared with buf(Length-5) down to buf(Length-8), which
                        ' is the reversed order CreaMsg writes the CRC in.
                        If iCRC(i) <> buf(buf.Length - 5 - i) Then
                            ret = False
                        End If
                    Next
                End If
            End If
            Return ret
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Sub caseMsg()
    End Sub
    ''' <summary>
    ''' Zeroes the first lng bytes. A length of zero or less does nothing, and a length past the
    ''' array's end throws.
    ''' </summary>
    Public Sub clearBuf(ByRef msg() As Byte, ByVal lng As Integer)
        For i = 0 To lng - 1
            msg(i) = 0
        Next
    End Sub
End Class
