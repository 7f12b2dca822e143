Imports RALRINIA

''' <summary>The rules the board link rests on: framing, CRC and encryption (PROTOCOL.md 1).</summary>
Public Class ProtocolTests

    Private Shared Function Hex(s As String) As Byte()
        Return s.Split(" "c).Select(Function(x) Convert.ToByte(x, 16)).ToArray()
    End Function

    <Fact>
    Public Sub SyncFrameHasLayoutAndCrc()
        Dim msg(100) As Byte, lng As Integer
        Dim code As UInteger = 0
        Dim ident() As Byte = {0, 0, 0, 0}
        Dim kown() As Byte = {4, 3, 2, 1}
        Dim krem() As Byte = {0, 0, 0, 0}
        Assert.True(New clsMsg().CreaMsg(msg, lng, "@"c, 0, code, ident, kown, krem, 0))
        Assert.Equal(Hex("16 00 00 00 00 00 40 04 03 02 01 00 00 00 00 AD 45 D7 D1"), msg.Take(lng).ToArray())
    End Sub
End Class
