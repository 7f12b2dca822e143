''' <summary>
''' Store of the board's events: memoEv holds the log read with "EVst", memoMsg the ring of live
''' messages from the dynamic status. It also decodes an event for the status panel and gives the
''' texts of the event grid.
''' The 12 low bits of code are Contact-ID style: qualifier * 1000 + 3-digit event code (1130 is a
''' new burglary alarm, 3130 its restore; a plain 130 has no qualifier). Bits 15-14 are the TX flag
''' shown as "Si", "No" or "-", not the event's state.
''' </summary>
Public Class clsEventAndSpont

    ''' <summary>One event as the board sends it: [dat(4), code(2, low byte first), arg, source].</summary>
    Public Structure recEv
        Public dat As UInt32        ' seconds from 2000-01-01
        Public code As UInt16
        Public arg As Byte
        Public source As Byte
    End Structure

    ''' <summary>Code and description of one event code, from IdTable.mdb table CodiceIDP.</summary>
    Public Structure recIdShow
        Public cod As String
        Public des As String
    End Structure

    Public Const MAXMSG As Integer = 1000      ' live messages kept, as many as the event log shows
    Private Const MAXZONE As Integer = 64

    Public memoEv As recEv()
    Public memoMsg As recEv()
    Public numEventMsg As Integer       ' next write position in memoMsg
    Public numDisplayMsg As Integer     ' messages held, up to MAXMSG
    Public gStartEvent As Integer       ' events read so far
    Public gBlockEvent As Integer       ' next block of 6 events to ask for
    Public gTappoEvent As Integer       ' last block to ask for
    Public idShow As recIdShow()

    Public Sub New()
        memoEv = New recEv() {}
        ReDim memoMsg(MAXMSG - 1)
        ReDim idShow(999)
        For i As Integer = 0 To 999
            idShow(i).cod = "0"
            idShow(i).des = ""
        Next
    End Sub

    ''' <summary>
    ''' Deep copy: the arrays are copied, so changing the copy leaves this one as it is.
    ''' </summary>
    Public Function Clone() As clsEventAndSpont
        Dim c As clsEventAndSpont = DirectCast(Me.MemberwiseClone(), clsEventAndSpont)
        If memoEv IsNot Nothing Then c.memoEv = DirectCast(memoEv.Clone(), recEv())
        If memoMsg IsNot Nothing Then c.memoMsg = DirectCast(memoMsg.Clone(), recEv())
        If idShow IsNot Nothing Then c.idShow = DirectCast(idShow.Clone(), recIdShow())
        Return c
    End Function

    ''' <summary>
    ''' Class of a 3-digit event code, and for Diag the bit read by the status panel.
    ''' </summary>
    Private Function ClassOf(ev As Integer, ByRef infoDesc As UInt32) As myGlobal.InfoPerif
        infoDesc = 0
        ' Diag codes first, since some of them lie among the 1xx alarms.
        Select Case ev
            Case 301                            ' mains lost
                infoDesc = &H1
            Case 302, 309, 311                  ' battery low, test failed, missing
                infoDesc = &H2
            Case 137, 144, 383                  ' tamper of box or sensor
                infoDesc = &H4
            Case 344                            ' radio jamming
                infoDesc = &H8
            Case 355, 381                       ' radio supervision lost
                infoDesc = &H10
            Case 350 To 354                     ' communicator (GSM board) trouble
                infoDesc = &H20
            Case 120 To 123                     ' panic, duress, silent, audible
                infoDesc = &H40
            Case 356                            ' polling of the supervisor lost
                infoDesc = &H80
            Case 100 To 199
                Return myGlobal.InfoPerif.Zona
            Case 400 To 409                     ' open/close
                Return myGlobal.InfoPerif.Area
            Case Else
                Return myGlobal.InfoPerif.unknow
        End Select
        Return myGlobal.InfoPerif.Diag
    End Function

    ''' <summary>
    ''' Decodes one event. Zona: periph is the zone (arg, 1 to 64). Area: arg is the area mask
    ''' (bit 0 A, 1 B, 2 C) and active means armed (qualifier 3, Contact-ID closing). Diag: infoDesc
    ''' holds one bit; a panic names its zone in arg, or none (periph 0). Other classes are active
    ''' unless the qualifier is 3 (restore). False for an event of no class or a zone out of range.
    ''' </summary>
    Public Function DecodeInfo(ByRef controller As myGlobal.InfoPerif, ByRef periph As Integer, ByRef status As myGlobal.Status,
                               code As Integer, arg As Byte, source As Byte, ByRef infoDesc As UInt32) As Boolean
        Dim ev As Integer = (code And &HFFF) Mod 1000
        Dim qualifier As Integer = (code And &HFFF) \ 1000
        periph = 0
        status = myGlobal.Status.normal
        controller = ClassOf(ev, infoDesc)
        Select Case controller
            Case myGlobal.InfoPerif.Zona
                If arg < 1 OrElse arg > MAXZONE Then Return False
                periph = arg
            Case myGlobal.InfoPerif.Diag
                If infoDesc = &H40 AndAlso arg <= MAXZONE Then periph = arg
            Case myGlobal.InfoPerif.unknow
                Return False
        End Select
        If controller = myGlobal.InfoPerif.Area Then
            If qualifier = 3 Then status = myGlobal.Status.active
        ElseIf qualifier <> 3 Then
            status = myGlobal.Status.active
        End If
        Return True
    End Function

    ''' <summary>
    ''' Texts of one grid row, from code (the 12 low bits) and arg: ds the 3-digit code, fase the
    ''' qualifier's meaning, cds the description from idShow, action what arg stands for (appended
    ''' to arg by the caller).
    ''' </summary>
    Public Sub MessageIDP(code As UInt16, arg As UInt16, ByRef fase As String, ByRef cds As String, ByRef action As String, ByRef ds As String)
        Dim ev As Integer = (code And &HFFF) Mod 1000
        Dim qualifier As Integer = (code And &HFFF) \ 1000
        Dim dsc As UInt32
        Dim cls As myGlobal.InfoPerif = ClassOf(ev, dsc)
        ds = ev.ToString("000")
        cds = ""
        If idShow IsNot Nothing AndAlso idShow(ev).des IsNot Nothing Then cds = idShow(ev).des
        Select Case qualifier
            Case 0
                fase = ""
            Case 1
                fase = If(cls = myGlobal.InfoPerif.Area, "Disinserimento", "Evento")
            Case 3
                fase = If(cls = myGlobal.InfoPerif.Area, "Inserimento", "Ripristino")
            Case Else
                fase = "?"
        End Select
        action = ""
        If cls = myGlobal.InfoPerif.Zona OrElse (dsc = &H40 AndAlso arg > 0) Then
            action = " (zona)"
        ElseIf cls = myGlobal.InfoPerif.Area Then
            action = " (aree " & If((arg And 1) > 0, "A", "") & If((arg And 2) > 0, "B", "") & If((arg And 4) > 0, "C", "") & ")"
        End If
    End Sub
End Class
