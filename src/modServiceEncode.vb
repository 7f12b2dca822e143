''' <summary>
''' Turns a six-character code into another six-character code keyed by a hexadecimal ID. Each
''' character becomes its position in DIGITS_Table, the positions are XORed with five-bit values
''' taken from the ID, and the results are read back through QWERTY_Table. Both tables hold 32
''' characters, which matches the 0 to 31 range that the masks keep.
''' </summary>
Module modServiceEncode
    Private DIGITS_Table As String = "1QAZ2WSX3EDC4RFV5TGB6YHN7UJM8IK9"
    Private QWERTY_Table As String = "013579QWERTYUIOPASDFGHJKLZXCVBNM"
    Private Sub Itoa(ByVal AN6() As Integer, ByRef DST As String, ByVal Table As String)
        Dim j As Integer
        Dim s As String = ""
        For j = 0 To 5
            s &= Table.Chars(AN6(j))
        Next
        DST = s
    End Sub
    Private Sub Atoi(ByVal AN6 As String, ByRef DST() As Integer, ByVal Table As String)
        Dim i As Integer
        Dim j As Integer
        For i = 0 To 5
            For j = 0 To Table.Length - 1
                ' A character that is not in the table leaves its slot at 0, and an input shorter
                ' than six characters throws.
                If AN6.Chars(i) = Table.Chars(j) Then
                    DST(i) = j
                End If
            Next
        Next
    End Sub

    Public Function Encode(ByVal AN6 As String, ByVal ID As String) As String
        Dim i As Integer
        Dim TMP As String = "------"
        Dim ixnum(5) As Integer
        Dim ixmac As UInteger
        ' ID must be hexadecimal that fits in 32 bits, otherwise Convert throws.
        ixmac = Convert.ToUInt32(ID, 16)
        Atoi(AN6, ixnum, DIGITS_Table)
        ' Step i XORs (ixmac + i) And &H1F into both position i and position 5 - i, so each
        ' position is mixed twice. For example, with ID "0" the positions end up XORed with 5, 5,
        ' 1, 1, 5, 5.
        For i = 0 To 5
            Dim ixMacSer As UInteger
            ixMacSer = ixmac + i
            ixMacSer = (ixMacSer And &H1F)
            ixnum(i) = ixnum(i) Xor ixMacSer
            ixnum(5 - i) = ixnum(5 - i) Xor ixMacSer
            ixnum(i) = ixnum(i) And &H1F
            ixmac = ixmac >> 5
        Next
        Itoa(ixnum, TMP, QWERTY_Table)
        Return TMP
    End Function
End Module
