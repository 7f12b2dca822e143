Imports System.Security.Cryptography

Public Class clsCripto
    Public Const SemeCRC As Long = &H11080A15
    Dim Crc32(3) As Byte
    ''' <summary>
    ''' KeyOWN and KeyREM are filled by setKey and read by Cifra. Decifra takes the matching keys as
    ''' parameters instead, so the receiver's own key must equal the sender's remote key and the
    ''' other way round.
    ''' </summary>
    Dim KeyOWN(3) As Byte
    Public OldKeyOWN(3) As Byte
    Dim KeyREM(3) As Byte
    ''' <summary>
    ''' Decifra leaves the recovered per-message key here, already XORed back with ident. A later
    ''' Cifra with RndK False derives its key from this value through fKey.
    ''' </summary>
    Dim KeyRX(3) As Byte
    Dim KeyfKEY(3) As Byte
    ''' <summary>
    ''' KeyUSE and KeyUSE2 are working registers. They are reloaded from the keys at the start of
    ''' every Cifra and Decifra call, so nothing carries over between messages.
    ''' </summary>
    Dim KeyUSE(3) As Byte
    Dim KeyUSE2(3) As Byte

    ''' <summary>
    ''' Copies the first four bytes of each array, so both arguments need at least four elements.
    ''' </summary>
    Public Sub setKey(krem() As Byte, kown() As Byte)
        For i = 0 To 3
            KeyOWN(i) = kown(i)
        Next
        For i = 0 To 3
            KeyREM(i) = krem(i)
        Next
    End Sub
    ''' <summary>
    ''' Get hands out the field array itself and Set stores the caller's array, so the class and the
    ''' caller share one buffer.
    ''' </summary>
    Public Property kRx As Byte()
        Get
            kRx = KeyRX
        End Get
        Set(value As Byte())
            KeyRX = value
        End Set
    End Property
    ''' <summary>
    ''' Reads and writes only the last byte of the own key. The other three stay as setKey left
    ''' them.
    ''' </summary>
    Public Property kown As Byte
        Get
            kown = KeyOWN(3)
        End Get
        Set(value As Byte)
            KeyOWN(3) = value
        End Set
    End Property

    ''' <summary>
    ''' Encrypts msg in place from offset 6+proto and hides the four key bytes inside it. The
    ''' caller's array must hold lng+4 bytes. lng is passed by value, so the encrypted length,
    ''' always lng+4, is not reported back. It returns False on any exception.
    ''' </summary>
    Public Function Cifra(ByRef msg As Byte(), lng As Integer, ByRef ident() As Byte, proto As Byte, RndK As Boolean) As Boolean
        Dim keyRND() As Byte = New Byte(3) {}
        Dim msg1() As Byte
        Dim i As Integer = 0

        Try
            'calcolo chiave random
            'genero la chiave di cifra
            If RndK = True Then
                ' KeyRandom returns an Int64, so GetBytes yields eight bytes and replaces the
                ' four-byte array. Only the first four are read below.
                keyRND = BitConverter.GetBytes(KeyRandom())
            Else
                'oppure recupero la cifra attraverso la Kj con fKey()
                fKey(KeyRX, KeyfKEY)
                ' fKey has just reversed the byte order of KeyRX in place and written its derived
                ' key to KeyfKEY.
                For i = 0 To 3
                    keyRND(i) = KeyfKEY(i)
                Next
            End If
            ' The key bytes are stored reversed, so index 3 is the active byte and index 0 takes
            ' the feedback. Decifra rebuilds the same order with explicit swaps.
            For i = 0 To 3
                KeyUSE(3 - i) = keyRND(i) Xor KeyREM(i)
            Next
            For i = 0 To 3
                KeyUSE2(3 - i) = KeyOWN(i) Xor (Not ident(i))
            Next
            ' A snapshot of the plaintext is needed because msg is overwritten while the plaintext
            ' bytes still feed KeyUSE.
            ReDim msg1(lng + 4)
            For i = 0 To lng - 1
                msg1(i) = msg(i)
            Next
            ' The first 6+proto bytes stay in clear and are not part of the key stream.
            For i = (6 + proto) To lng - 1
                ' The low two bits of KeyUSE2(3) pick one of four byte operations. Decifra uses
                ' the inverse of each. For example, with KeyUSE(3)=&H30, mode 0 turns &H10 into
                ' &HE0, and Decifra adds &H30 back to get &H10.
                Select Case (KeyUSE2(3) And 3)
                    Case 0
                        Dim valore As Integer
                        valore = msg1(i)
                        valore = (valore - KeyUSE(3)) And 255

                        msg(i) = CType(valore, Byte)
                        Exit Select
                    Case 1
                        msg(i) = (msg1(i) Xor KeyUSE(3))
                        Exit Select
                    Case 2
                        Dim valore As Integer
                        valore = msg1(i)
                        valore = (valore + KeyUSE(3)) And 255
                        msg(i) = CType(valore, Byte)
                        Exit Select
                    Case 3
                        Dim valore As Integer
                        valore = (KeyUSE(3))
                        valore = (valore - msg1(i)) And 255
                        msg(i) = CType(valore, Byte)
                        Exit Select
                End Select
                ' Ciphertext feeds KeyUSE2 and plaintext feeds KeyUSE, so each later byte depends
                ' on all the earlier ones.
                KeyUSE2(0) = (KeyUSE2(0) Xor msg(i))
                KeyUSE(0) = (KeyUSE(0) Xor msg1(i))
                ' Two calls move each four-byte register right by two bits, carrying bits from
                ' index 0 toward index 3.
                ShiftDx(KeyUSE2)
                ShiftDx(KeyUSE2)
                ShiftDx(KeyUSE)
                ShiftDx(KeyUSE)
            Next
            ' The key travels masked with ident, and Decifra removes the mask.
            For i = 0 To 3
                keyRND(i) = keyRND(i) Xor ident(i)
            Next
            Dim cnt As Integer = 0
            Dim ptr As Integer = 0
            Dim x As Integer
            Dim valPrec As Integer
            Dim valSucc As Byte
            ' Each key byte is inserted after 1 to 4 ciphertext bytes, counted from the low two
            ' bits of the byte at i. For example, with proto 0 and msg(6) And 3 = 2, x is 3, the
            ' key byte goes to index 9 and the scan resumes at 10.
            i = 6 + proto
            Do
                x = msg(i) And 3
                x += 1
                ' The loop stops once the insertion point would fall at or past the current end.
                ' The remaining key bytes are then appended.
                If (x + i + 1) > lng Then
                    Exit Do
                End If
                ptr = i + x
                valPrec = msg(ptr)
                ' Bytes from ptr onward shift up one place, and the write to msg(lng) needs spare
                ' capacity.
                For j As Integer = ptr To lng - 1
                    valSucc = msg(j + 1)
                    msg(j + 1) = CByte(valPrec)
                    valPrec = valSucc
                Next
                msg(ptr) = keyRND(cnt)
                lng += 1
                i = ptr + 1
                cnt += 1
                If (cnt = 4) Then Exit Do
            Loop
            ' cnt counts the key bytes already embedded, and only the rest go to the tail, in key
            ' order.
            Select Case (cnt)
                Case 0
                    msg(lng) = keyRND(0)
                    lng += 1S
                    msg(lng) = keyRND(1)
                    lng += 1S
                    msg(lng) = keyRND(2)
                    lng += 1S
                    msg(lng) = keyRND(3)
                    lng += 1S
                Case 1
                    msg(lng) = keyRND(1)
                    lng += 1S
                    msg(lng) = keyRND(2)
                    lng += 1S
                    msg(lng) = keyRND(3)
                    lng += 1S
                Case 2
                    msg(lng) = keyRND(2)
                    lng += 1S
                    msg(lng) = keyRND(3)
                    lng += 1S
                Case 3
                    msg(lng) = keyRND(3)
                    lng += 1S
            End Select
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Undoes Cifra. It removes the embedded key into KeyRX, shrinks lng by four and decrypts msg
    ''' in place using myOwn and myRem. It returns True, or False on an exception.
    ''' </summary>
    Public Function Decifra(ByRef msg As Byte(), proto As Integer, myOwn() As Byte, myRem() As Byte, ByRef lng As Integer, ByRef ident() As Byte)
        ' Holds the received bytes with the key still embedded. It is reused later as the
        ' compacted ciphertext.
        Dim msg1(lng + 4) As Byte
        Dim pos As UInteger
        Dim nKey As UInteger
        Dim k As UInteger
        Dim idx As UInteger
        For idx = 0 To lng - 1
            msg1(idx) = msg(idx)
        Next
        Dim protocollo = proto
        pos = 6 + protocollo
        nKey = 0
        Dim j As Integer
        Try
' nKey counts the key bytes found so far, and each pass repeats Cifra's skip rule from pos.
PROSSIMO:
            Select Case (nKey)
                Case 0
                    k = ((msg1(pos) And 3) + 1)
                    pos += k
                    ' No room for an inline byte means Cifra appended all four key bytes at the
                    ' end.
                    If pos > (lng - 4) Then
                        KeyRX(0) = msg1(lng - 4)
                        KeyRX(1) = msg1(lng - 3)
                        KeyRX(2) = msg1(lng - 2)
                        KeyRX(3) = msg1(lng - 1)
                        GoTo FINE
                    End If
                    KeyRX(0) = msg1(pos)
                    pos += 1UI
                    ' With more than three bytes left, the next key byte may still be inline.
                    If lng - pos > 3 Then
                        nKey += 1
                        GoTo PROSSIMO
                    End If
                    KeyRX(1) = msg1(pos)
                    KeyRX(2) = msg1(pos + 1UI)
                    KeyRX(3) = msg1(pos + 2UI)
                    GoTo FINE
                Case 1, 2, 3
                    Dim inizio As UInteger = pos
                    k = ((msg1(pos) And 3) + 1)
                    pos += k
                    ' Payload bytes slide down by nKey to close the gaps left by the key bytes
                    ' removed so far.
                    For j = CInt(inizio) To CInt(pos - 1UI)
                        msg(j - nKey) = msg1(j)
                    Next j
                    Select Case (nKey)
                        Case 1
                            If (pos <= (lng - 3)) Then
                                KeyRX(nKey) = msg1(pos)
                            Else
                                KeyRX(3) = msg1(lng - 1)
                                KeyRX(2) = msg1(lng - 2)
                                KeyRX(1) = msg1(lng - 3)
                                GoTo FINE
                            End If
                            Exit Select
                        Case 2
                            If (pos <= (lng - 2)) Then
                                KeyRX(nKey) = msg1(pos)
                            Else
                                KeyRX(3) = msg1(lng - 1)
                                KeyRX(2) = msg1(lng - 2)
                                GoTo FINE
                            End If
                            Exit Select
                        Case 3
                            If (pos <= (lng - 1)) Then
                                KeyRX(nKey) = msg1(pos)
                            Else
                                KeyRX(3) = msg1(lng - 1)
                                GoTo FINE
                            End If
                            Exit Select
                    End Select
                    pos += 1UI
                    ' When only the remaining key bytes are left, the loop ends and the select
                    ' below reads them from the tail.
                    If lng - pos <= (3 - nKey) Then

                    Else
                        nKey += 1
                        GoTo PROSSIMO

                    End If
                    Exit Select
                ' Reached with nKey 4, after every key byte was inline. The trailing payload is
                ' shifted down by four.
                Case Else
                    For j = CInt(pos) To lng - 1
                        msg(j - nKey) = msg1(j)
                    Next
            End Select

            ' Picks up the key bytes that Cifra appended after its insertion loop stopped.
            Select Case (nKey)
                Case 1
                    KeyRX(2) = msg1(pos)
                    KeyRX(3) = msg1(pos + 1UI)
                Case 2
                    KeyRX(3) = msg1(pos)
            End Select

FINE:
            ' Every path removes exactly four key bytes from the length.
            lng -= 4
            For k = 0 To 3
                KeyRX(k) = (KeyRX(k) Xor ident(k))
            Next

            For idx = 0 To lng - 1
                msg1(idx) = msg(idx)
            Next

            ' With the reversal below, this matches Cifra's KeyUSE when myOwn equals the sender's
            ' KeyREM and KeyRX equals the sender's random key.
            For k = 0 To 3
                KeyUSE(k) = (KeyRX(k) Xor myOwn(k))
            Next
            For k = 0 To 3
                KeyUSE2(k) = (myRem(k) Xor (Not ident(k)))
            Next

            Dim tmp As Byte = KeyUSE(0)
            KeyUSE(0) = KeyUSE(3)
            KeyUSE(3) = tmp
            tmp = KeyUSE(1)
            KeyUSE(1) = KeyUSE(2)
            KeyUSE(2) = tmp
            tmp = KeyUSE2(0)
            KeyUSE2(0) = KeyUSE2(3)
            KeyUSE2(3) = tmp
            tmp = KeyUSE2(1)
            KeyUSE2(1) = KeyUSE2(2)
            KeyUSE2(2) = tmp
            ' Each case inverts the same-numbered case in Cifra. Add undoes subtract, subtract
            ' undoes add, and XOR and the key-minus-byte form invert themselves.
            For k = (6 + protocollo) To lng - 1
                ' The XOR happens before the mode choice, which still matches Cifra because the
                ' choice reads index 3, not index 0.
                KeyUSE2(0) = (KeyUSE2(0) Xor msg1(k))
                Dim valore As Integer

                Select Case (KeyUSE2(3) And 3)
                    Case 0
                        valore = msg1(k)
                        valore = (valore + KeyUSE(3)) And 255
                        msg(k) = CType(valore, Byte)
                        Exit Select

                    Case 1
                        msg(k) = (msg1(k) Xor KeyUSE(3))

                    Case 2
                        valore = msg1(k)
                        valore = (valore - KeyUSE(3)) And 255
                        msg(k) = CType(valore, Byte)
                        Exit Select
                    Case 3
                        valore = (KeyUSE(3))
                        valore = (valore - msg1(k)) And 255

                        msg(k) = CType(valore, Byte)
                        Exit Select
                End Select
                KeyUSE(0) = (KeyUSE(0) Xor msg(k))
                ShiftDx(KeyUSE)
                ShiftDx(KeyUSE)
                ShiftDx(KeyUSE2)
                ShiftDx(KeyUSE2)
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Derives a new four-byte key in KeyRes from KeyArr. It reverses KeyArr in place as a side
    ''' effect, then runs a chain of XORs and rotations.
    ''' </summary>
    Function fKey(ByRef KeyArr() As Byte, ByRef KeyRes() As Byte) As Boolean
        Try
            Dim tmp As Byte
            tmp = KeyArr(0)
            KeyArr(0) = KeyArr(3)
            KeyArr(3) = tmp
            tmp = KeyArr(2)
            KeyArr(2) = KeyArr(1)
            KeyArr(1) = tmp
            tmp = KeyArr(0)
            KeyRes(0) = KeyArr(2)
            KeyRes(2) = tmp
            tmp = KeyArr(1)
            KeyRes(1) = KeyArr(3)
            KeyRes(3) = tmp
            KeyRes(2) = KeyRes(2) Xor KeyRes(3)
            KeyRes(1) = KeyRes(1) Xor KeyRes(2)
            KeyRes(0) = KeyRes(0) Xor KeyRes(1)
            KeyRes(3) = KeyRes(3) Xor KeyRes(0)

            Dim A As [Byte]() = Nothing
            A = New [Byte](3) {}
            Dim B As [Byte]() = Nothing
            B = New [Byte](3) {}
            ' Treating KeyRes as a 32-bit word with index 0 lowest, A(n) takes bits 8n+13 through
            ' 8n+20, so A is the word rotated right by 13.
            A(0) = CType((((KeyRes(1) And &HE0) \ 32) Or ((KeyRes(2) And &H1F) * 8)), Byte)
            A(1) = CType((((KeyRes(2) And &HE0) \ 32) Or ((KeyRes(3) And &H1F) * 8)), Byte)
            A(2) = CType((((KeyRes(3) And &HE0) \ 32) Or ((KeyRes(0) And &H1F) * 8)), Byte)
            A(3) = CType((((KeyRes(0) And &HE0) \ 32) Or ((KeyRes(1) And &H1F) * 8)), Byte)

            ' B(n) takes bits 8n+19 through 8n+26, so B is the word rotated right by 19.
            B(0) = CType((((KeyRes(2) And &HF8) \ 8) Or ((KeyRes(3) And 7) * 32)), Byte)
            B(1) = CType((((KeyRes(3) And &HF8) \ 8) Or ((KeyRes(0) And 7) * 32)), Byte)
            B(2) = CType((((KeyRes(0) And &HF8) \ 8) Or ((KeyRes(1) And 7) * 32)), Byte)
            B(3) = CType((((KeyRes(1) And &HF8) \ 8) Or ((KeyRes(2) And 7) * 32)), Byte)
            ' Clears the top bit of the rotated-by-19 term only, before the two terms are ORed.
            B(3) = B(3) And &H7F

            For n As Integer = 0 To 3
                KeyRes(n) = A(n) Or B(n)
            Next
            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs a bitwise shift-register CRC, most significant bit first and starting from zero, over
    ''' msg into the caller's Crc32. Normally it covers indices 0 to NumChar-5. With up it covers 4
    ''' to NumChar inclusive.
    ''' </summary>
    Public Function CalcCRC(ByRef msg As Byte(), ByRef Crc32 As Byte(), NumChar As Integer, Optional up As Boolean = False) As Boolean
        Dim bit, acc As Long
        Dim flag(3) As Boolean
        Dim prima As Integer = 0
        Dim ultima = NumChar - 5
        If up = True Then
            prima = 4
            ultima = NumChar
        End If
        Try

            CalcCRC = False
            For bit = 0 To 3
                Crc32(bit) = 0
            Next
            For acc = prima To ultima
                Dim byteSrc As Long = msg(acc)
                For bit = 0 To 7

                    For i = 0 To 3
                        flag(i) = False
                    Next
                    ' Each step shifts the four-byte register left by one, with byte 3 highest,
                    ' and feeds the next message bit into bit 0.
                    If (Crc32(3) And &H80) > 0 Then flag(3) = True
                    Crc32(3) = ((Crc32(3) And &H7F) * 2)
                    If (Crc32(2) And &H80) > 0 Then flag(2) = True
                    If flag(2) Then
                        Crc32(3) = Crc32(3) Or 1
                    End If
                    Crc32(2) = ((Crc32(2) And &H7F) * 2)
                    If (Crc32(1) And &H80) > 0 Then flag(1) = True
                    If flag(1) Then
                        Crc32(2) = Crc32(2) Or 1
                    End If
                    Crc32(1) = ((Crc32(1) And &H7F) * 2)
                    If (Crc32(0) And &H80) > 0 Then flag(0) = True
                    If flag(0) Then
                        Crc32(1) = Crc32(1) Or 1
                    End If
                    Crc32(0) = ((Crc32(0) And &H7F) * 2)
                    If byteSrc And &H80 Then
                        Crc32(0) = Crc32(0) Or 1
                    End If
                    byteSrc = ((byteSrc And &H7F) * 2)

                    ' When a 1 leaves the top of the register, the bytes of SemeCRC are XORed in,
                    ' from byte 3 down to byte 0.
                    If flag(3) Then
                        Crc32(3) = (Crc32(3) Xor &H11)
                        Crc32(2) = (Crc32(2) Xor &H8)
                        Crc32(1) = (Crc32(1) Xor &HA)
                        Crc32(0) = (Crc32(0) Xor &H15)
                    End If

                Next

            Next
            ' Reverses the byte order, so Crc32(0) comes out as the most significant byte.
            acc = Crc32(0)
            bit = Crc32(1)
            Crc32(0) = Crc32(3)
            Crc32(1) = Crc32(2)
            Crc32(2) = bit
            Crc32(3) = acc
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Shifts the four bytes right by one bit as a single word, with index 0 highest. A zero enters
    ''' at the top and the low bit of index 3 is lost. For example, 01 00 00 00 becomes 00 80 00 00.
    ''' </summary>
    Function ShiftDx(ByRef KeyArr() As Byte) As Boolean
        Dim tbyte As Byte = 0
        Try
            tbyte = CByte((KeyArr(3) \ 2) And &H7F)
            If (KeyArr(2) And 1) > 0 Then
                KeyArr(3) = CByte(tbyte Or &H80)
            Else
                KeyArr(3) = tbyte
            End If
            tbyte = CByte((KeyArr(2) \ 2) And &H7F)
            If (KeyArr(1) And 1) > 0 Then
                KeyArr(2) = CByte(tbyte Or &H80)
            Else
                KeyArr(2) = tbyte
            End If
            tbyte = CByte((KeyArr(1) \ 2) And &H7F)
            If (KeyArr(0) And 1) > 0 Then
                KeyArr(1) = CByte(tbyte Or &H80)
            Else
                KeyArr(1) = tbyte
            End If
            KeyArr(0) = CByte(KeyArr(0) \ 2)
            tbyte = CByte((KeyArr(0) \ 2))
        Catch ex As Exception
            tbyte = tbyte
        End Try
    End Function

    ''' <summary>
    ''' Draws four bytes from the cryptographic generator.
    ''' </summary>
    Function KeyRandom() As Int64
        Dim buf(3) As Byte
        Using rng As New RNGCryptoServiceProvider()
            rng.GetBytes(buf)
        End Using
        ' The unsigned value modulo 2^29, plus one, gives a key from 1 to 536870912, so it is
        ' never zero.
        KeyRandom = CLng(BitConverter.ToUInt32(buf, 0) Mod 536870912UI) + 1
    End Function

End Class
