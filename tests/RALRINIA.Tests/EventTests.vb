Imports RALRINIA

''' <summary>Decoding of board events and the texts of the event grid (clsEventAndSpont).</summary>
Public Class EventTests

    Private Function Decode(code As Integer, arg As Byte, ByRef ctl As myGlobal.InfoPerif, ByRef periph As Integer,
                            ByRef st As myGlobal.Status, ByRef info As UInt32) As Boolean
        Return New clsEventAndSpont().DecodeInfo(ctl, periph, st, code, arg, 1, info)
    End Function

    <Fact>
    Public Sub DecodeInfoClasses()
        Dim ctl As myGlobal.InfoPerif, periph As Integer, st As myGlobal.Status, info As UInt32
        ' Zone 5 burglary alarm, TX bit set: zone class, active.
        Assert.True(Decode(&H8000 Or 1130, 5, ctl, periph, st, info))
        Assert.Equal(myGlobal.InfoPerif.Zona, ctl) : Assert.Equal(5, periph) : Assert.Equal(myGlobal.Status.active, st)
        ' Its restore is normal.
        Assert.True(Decode(&H4000 Or 3130, 5, ctl, periph, st, info))
        Assert.Equal(myGlobal.Status.normal, st)
        ' A zone beyond the 64 the panel shows is refused.
        Assert.False(Decode(1130, 65, ctl, periph, st, info))
        ' Closing by user on areas A and C: armed.
        Assert.True(Decode(3401, 5, ctl, periph, st, info))
        Assert.Equal(myGlobal.InfoPerif.Area, ctl) : Assert.Equal(myGlobal.Status.active, st)
        ' Mains lost: Diag bit 1.
        Assert.True(Decode(1301, 0, ctl, periph, st, info))
        Assert.Equal(myGlobal.InfoPerif.Diag, ctl) : Assert.Equal(1UI, info) : Assert.Equal(myGlobal.Status.active, st)
        ' Panic takes the Diag panic bit, not the zone class of the 1xx alarms, and names its zone.
        Assert.True(Decode(1120, 3, ctl, periph, st, info))
        Assert.Equal(myGlobal.InfoPerif.Diag, ctl) : Assert.Equal(&H40UI, info) : Assert.Equal(3, periph)
        ' A test report fits no class.
        Assert.False(Decode(1602, 0, ctl, periph, st, info))
        Assert.Equal(myGlobal.InfoPerif.unknow, ctl)
    End Sub

    <Fact>
    Public Sub MessageIDPColumns()
        Dim ev As New clsEventAndSpont()
        ev.idShow(130).des = "Allarme furto"
        Dim fase = "", cds = "", action = "", ds = ""
        ev.MessageIDP(3130, 7, fase, cds, action, ds)
        Assert.Equal("130", ds) : Assert.Equal("Ripristino", fase) : Assert.Equal("Allarme furto", cds) : Assert.Equal(" (zona)", action)
        ev.MessageIDP(3401, 6, fase, cds, action, ds)
        Assert.Equal("Inserimento", fase) : Assert.Equal(" (aree BC)", action)
    End Sub

    <Fact>
    Public Sub CloneIsIndependent()
        Dim ev As New clsEventAndSpont()
        ReDim ev.memoEv(1)
        ev.memoEv(0).code = 1130
        Dim c = ev.Clone()
        c.memoEv(0).code = 3130
        c.memoMsg(0).arg = 9
        Assert.Equal(CUShort(1130), ev.memoEv(0).code)
        Assert.Equal(CByte(0), ev.memoMsg(0).arg)
    End Sub
End Class
