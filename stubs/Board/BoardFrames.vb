' The board's framing, one copy for the board stand-in (Board.vb) and the tests' board
' (tests/RALRINIA.Tests/TestBoard.vb, which links this file): frames sealed with the program's
' clsCripto, and the body of an 'R' reply.

Public Module BoardFrames

    ' CRC over all but the last 4 bytes, stored in them as CreaMsg does.
    Sub PutCrc(m As Byte(), n As Integer)
        Dim crc(3) As Byte
        Dim cc As New clsCripto
        cc.CalcCRC(m, crc, n)
        For i = 0 To 3
            m(n - 4 + i) = crc(3 - i)
        Next
    End Sub

    ' One encrypted frame from the board: header (short, or long when ofs is 3), command, body, CRC.
    Function Seal(cmd As Char, body As Byte(), ofs As Integer, code As UInteger, chan As Byte, keyPeer As Byte(), keyBd As Byte(), ident As Byte()) As Byte()
        Dim n = 7 + ofs + body.Length + 4
        Dim m(n + 3) As Byte
        m(0) = If(ofs = 3, &HE9, &H16)
        m(1) = If(ofs = 3, &H9E, chan)
        If ofs = 3 Then m(2) = CByte(n Mod 256) : m(3) = CByte(n \ 256)
        Array.Copy(BitConverter.GetBytes(code), 0, m, 2 + ofs, 4)
        m(6 + ofs) = CByte(AscW(cmd))
        Array.Copy(body, 0, m, 7 + ofs, body.Length)
        PutCrc(m, n)
        Dim cc As New clsCripto
        cc.setKey(keyPeer, keyBd)
        cc.Cifra(m, n, ident, ofs, True)
        Return m
    End Function

    ' The data of one 'R' item, count set to the record's; Nothing when the board lacks the tag.
    Delegate Function RecordReader(tag As String, index As Integer, ByRef count As Integer) As Byte()

    ' 'R': one record per item of the plain request p (tag, index, count, len, data; no data:
    ' len 0), then 00. names gets "tag(len)" of each.
    Function ReadBody(p As Byte(), ofs As Integer, read As RecordReader, Optional names As List(Of String) = Nothing) As Byte()
        Dim body As New List(Of Byte)
        Dim i = 7 + ofs
        While i + 8 <= p.Length - 4 AndAlso p(i) <> 0
            Dim tag = System.Text.Encoding.ASCII.GetString(p, i, 4)
            Dim idx = p(i + 4), cnt As Integer = p(i + 5)
            Dim data = read(tag, idx, cnt)
            Dim l = If(data Is Nothing, 0, data.Length)
            body.AddRange(p.Skip(i).Take(4))
            body.Add(idx) : body.Add(CByte(cnt And 255))
            body.Add(CByte(l Mod 256)) : body.Add(CByte(l \ 256))
            If l > 0 Then body.AddRange(data)
            names?.Add(tag & "(" & l & ")")
            i += 8
        End While
        body.Add(0)
        Return body.ToArray()
    End Function

End Module
