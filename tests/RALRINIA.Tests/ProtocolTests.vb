Imports RALRINIA

''' <summary>The rules the board link rests on: framing, CRC and encryption.</summary>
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

    Private Shared ReadOnly Kpc() As Byte = {4, 3, 2, 1}
    Private Shared ReadOnly Kbd() As Byte = {&HA1, &HB2, &HC3, &HD4}
    Private Shared ReadOnly Id() As Byte = {&H78, &H56, &H34, &H12}

    ''' <summary>A write frame of the PC as it goes on the wire: CreaMsg's length plus the four inserted key bytes.</summary>
    Private Shared Function WireWrite(proto As Integer) As Byte()
        Dim msg(200) As Byte, lng As Integer
        Dim code As UInteger = 12345
        Assert.True(New clsMsg().CreaMsg(msg, lng, "W"c, 0, code, Id.ToArray(), Kpc.ToArray(), Kbd.ToArray(), proto, 0, 0,
                                         Text.Encoding.ASCII.GetBytes("MUTE"), New Byte() {&H84, 3, 0, 0}, Nothing, Nothing, 0, 1))
        Return msg.Take(lng + 4).ToArray()
    End Function

    <Theory>
    <InlineData(0)>
    <InlineData(3)>
    Public Sub EncryptedFrameDecryptsWithPeerKeysAndPassesCrc(proto As Integer)
        Dim wire = WireWrite(proto)
        Assert.NotEqual(CByte(Asc("W")), wire(6 + proto))
        ' The board decrypts with its own key first and the PC's key as peer.
        Assert.True(New clsMsg().CheckHeaderAndCrc(wire, Kbd, Kpc, Id, proto))
        Assert.Equal(CByte(Asc("W")), wire(6 + proto))
        Assert.Equal("MUTE", Text.Encoding.ASCII.GetString(wire, 7 + proto, 4))
    End Sub

    <Fact>
    Public Sub CorruptedByteOrWrongKeyFailsCrc()
        Dim wire = WireWrite(0)
        wire(9) = CByte(wire(9) Xor &H5A)
        Assert.False(New clsMsg().CheckHeaderAndCrc(wire, Kbd, Kpc, Id, 0))
        Assert.False(New clsMsg().CheckHeaderAndCrc(WireWrite(0), Kpc, Kbd, Id, 0))
    End Sub
End Class
