' Stand-in for the alarm board: what the board keeps. Its parameter store (built from the
' program's own clsMyTarget table), its status (zones, areas, sirens, outputs, mains, battery,
' tamper, inputs, alarms), its event log, its RS-485 device list and its clock.

Public Class BoardStore

    ' One parameter as the board keeps it. Size is the board's real length for fixed tags.
    Public Class Rec
        Public Count As Integer
        Public Size As Integer
        Public IsString As Boolean
        Public Data As Byte()
    End Class

    ' Tags that hold zero-terminated strings packed one after another (as CaseParamTarget reads them).
    Shared ReadOnly StringTags As String() = {"TELc", "USNm", "USPw", "INNm", "SMUt", "VXUt", "VXum", "PINN", "GPap",
        "GPun", "GPup", "GPip", "GPpt", "GPpr", "TCPH", "TCPD", "TCPG", "TCPM", "SMcn", "SMct", "THPw", "VXMS"}

    Public ReadOnly Params As New Dictionary(Of String, Rec)
    Public ReadOnly Is2G As Boolean

    ' Status
    Public Areas As Byte                ' armed areas: A=1, B=2, C=4
    Public SirenOff As Byte             ' disabled: 1 internal siren, 2 external siren, 4 relay
    Public SirenOn As Boolean
    Public Excluded(63) As Boolean      ' zones 1..64
    Public Outputs(31) As Byte          ' 255 = on
    Public Mains As Byte = 2            ' 1 missing, 2 ok
    Public Battery As Byte              ' non-zero = low
    Public Tamper As Byte               ' 255 = open
    Public Inputs(15) As Byte           ' 255 = alarm
    Public Alarms As Byte               ' 1 LAN down, 2 GSM deregistered, 4 jammer
    Public Csq As Byte = 20             ' modem signal (0..31)

    ' Devices wired on the RS-485 line: one keypad (type 4) at address 0, one 8 in/8 out expansion
    ' (type 5) at address 8. X485 copies them into M485.
    Public ReadOnly Bus485 As Byte() = {4, 0, 0, 0, 0, 0, 0, 0, 5, 0, 0, 0, 0, 0, 0, 0}

    ' Event log, newest last; each event is dat u32 (s since 2000), code u16, arg, source.
    Public ReadOnly Events As New List(Of Byte())
    Const MaxEvents As Integer = 200
    Dim clockOffset As TimeSpan

    Public Sub New(tipo2G As Boolean, code As UInteger)
        Is2G = tipo2G
        Dim sj(clsMyTarget.maxTarget - 1) As clsMyTarget.obj
        Dim t As New clsMyTarget
        If Is2G Then t.InitProgStruct2G(0, sj) Else t.InitProgStruct4G(0, sj)
        For i = 0 To clsMyTarget.startDynTarget - 1
            Dim tag = Encoding.ASCII.GetString(sj(i).subject)
            If tag = "0000" Then Continue For
            Dim r As New Rec With {.Count = sj(i).field, .Size = sj(i).lng - 24, .IsString = StringTags.Contains(tag)}
            ' strings start as Count empty strings, the rest as zeros of the table length
            r.Data = New Byte(If(r.IsString, r.Count, r.Size) - 1) {}
            Params(tag) = r
        Next
        ' VERS is read through a 6-byte window: keep a 00 inside it. "5U" means 4G.
        Params("VERS").Data = Encoding.ASCII.GetBytes(If(Is2G, "4U01", "5U42") & ChrW(0))
        Params("FWnt").Data = Encoding.ASCII.GetBytes(If(Is2G, "800F", "7670"))
        Params("PCD3").Data = BitConverter.GetBytes(code)
        If Not Params.ContainsKey("M485") Then Params("M485") = New Rec With {.Count = 16, .Size = 16, .Data = New Byte(15) {}}
    End Sub

    ' Device code (PCD3); the board answers with it, and the PC switches to it after writing PCD3.
    Public ReadOnly Property Code As UInteger
        Get
            Return BitConverter.ToUInt32(Params("PCD3").Data, 0)
        End Get
    End Property

    Public Function Clock() As Date
        Return Date.Now + clockOffset
    End Function

    ' TIME: h, m, s, weekday (Sunday = 1), day, month, yy.
    Function ClockBytes() As Byte()
        Dim d = Clock()
        Return {CByte(d.Hour), CByte(d.Minute), CByte(d.Second), CByte(d.DayOfWeek + 1), CByte(d.Day), CByte(d.Month), CByte(d.Year Mod 100)}
    End Function

    Public Function SetClock(t As Byte()) As Boolean
        Try
            clockOffset = New Date(2000 + t(6), t(5), t(4), t(0), t(1), t(2)) - Date.Now
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' Adds an event: si True = "Si" (bits 15..14 = 10), False = "No" (01); code is the Contact ID number.
    Public Function AddEvent(evCode As Integer, si As Boolean, arg As Byte, source As Byte) As Byte()
        Dim ev(7) As Byte
        Dim dat = CUInt((Clock() - New Date(2000, 1, 1)).TotalSeconds)
        Array.Copy(BitConverter.GetBytes(dat), ev, 4)
        Dim c = evCode Or If(si, &H8000, &H4000)
        ev(4) = CByte(c And 255) : ev(5) = CByte(c >> 8) : ev(6) = arg : ev(7) = source
        Events.Add(ev)
        If Events.Count > MaxEvents Then Events.RemoveAt(0)
        Return ev
    End Function

    ' The record data the board answers for one 'R' item (cnt set to the record's count), or
    ' Nothing when it lacks the tag.
    Public Function Read(tag As String, idx As Integer, ByRef cnt As Integer) As Byte()
        Select Case tag
            Case "ZNst"
                ' 8 tables of 8 bytes, bit k of byte b = zone 8b+k; table 6 = excluded
                Dim z(63) As Byte
                For i = 0 To 63
                    If Excluded(i) Then z(48 + i \ 8) = z(48 + i \ 8) Or CByte(1 << (i Mod 8))
                Next
                cnt = 8 : Return z
            Case "ARin" : cnt = 1 : Return {Areas}
            Case "SRin" : cnt = 1 : Return {CByte(SirenOff Or If(SirenOn, &H80, 0))}
            Case "OTst" : cnt = 32 : Return CType(Outputs.Clone(), Byte())
            Case "ACst" : cnt = 1 : Return {Mains}
            Case "BTst" : cnt = 1 : Return {Battery}
            Case "TPst" : cnt = 1 : Return {Tamper}
            Case "INst" : cnt = 16 : Return CType(Inputs.Clone(), Byte())
            Case "ALst" : cnt = 1 : Return {Alarms}
            Case "SYst"
                ' one byte a system (A, B, C, D): 3 = armed
                cnt = 4
                Return New Byte() {CByte(If((Areas And 1) > 0, 3, 0)), CByte(If((Areas And 2) > 0, 3, 0)), CByte(If((Areas And 4) > 0, 3, 0)), 0}
            Case "EVst"
                ' events idx .. idx+cnt-1, newest first; none left gives an empty record
                Dim l As New List(Of Byte)
                Dim n = 0
                For k = idx To idx + cnt - 1
                    If k >= Events.Count Then Exit For
                    l.AddRange(Events(Events.Count - 1 - k))
                    n += 1
                Next
                cnt = n : Return l.ToArray()
            Case "TIME" : cnt = 1 : Return ClockBytes()
        End Select
        Dim r As Rec = Nothing
        If Not Params.TryGetValue(tag, r) Then Return Nothing
        cnt = r.Count
        Return r.Data
    End Function

    ' Applies a parameter write. Fixed tags keep their real size (a longer value is cut); string
    ' tags take the strings from index idx on; a tag the board lacks is kept as written.
    Public Sub WriteParam(tag As String, idx As Integer, cnt As Integer, data As Byte())
        Dim r As Rec = Nothing
        If Not Params.TryGetValue(tag, r) Then
            Params(tag) = New Rec With {.Count = cnt, .Size = data.Length, .Data = data}
            Return
        End If
        If r.IsString Then
            Dim list = SplitStrings(r.Data, r.Count)
            Dim items = SplitStrings(data, cnt)
            While list.Count < idx + items.Count
                list.Add(New Byte() {})
            End While
            For k = 0 To items.Count - 1
                list(idx + k) = items(k)
            Next
            Dim all As New List(Of Byte)
            For Each s In list
                all.AddRange(s) : all.Add(0)
            Next
            r.Count = list.Count
            r.Data = all.ToArray()
        Else
            Dim elem = Math.Max(1, r.Size \ Math.Max(1, r.Count))
            For k = 0 To data.Length - 1
                If idx * elem + k >= r.Data.Length Then Exit For
                r.Data(idx * elem + k) = data(k)
            Next
        End If
    End Sub

    ' Splits count zero-terminated strings (fewer if the data ends first).
    Shared Function SplitStrings(data As Byte(), count As Integer) As List(Of Byte())
        Dim l As New List(Of Byte())
        Dim p = 0
        While l.Count < count AndAlso p < data.Length
            Dim e = Array.IndexOf(data, CByte(0), p)
            If e < 0 Then e = data.Length
            l.Add(data.Skip(p).Take(e - p).ToArray())
            p = e + 1
        End While
        Return l
    End Function

    ' RS-485 scan: the devices found on the line go to M485.
    Public Sub Scan485()
        Array.Copy(Bus485, Params("M485").Data, Math.Min(Bus485.Length, Params("M485").Data.Length))
    End Sub

    ' Wireless learning: the device taught at position number gets a new ID in WSID (2G table).
    Public Function Learn(number As Integer) As String
        Dim r As Rec = Nothing
        If Not Params.TryGetValue("WSID", r) OrElse number >= r.Count Then Return "no WSID slot " & number & " on this board"
        Dim id = CUInt(New clsCripto().KeyRandom())
        Array.Copy(BitConverter.GetBytes(id), 0, r.Data, number * 4, 4)
        Return "device learned at " & number & ", ID " & Hex(id)
    End Function

    ' Wireless delete: the device with this ID leaves WSID.
    Public Function Forget(id As UInteger) As String
        Dim r As Rec = Nothing
        If Params.TryGetValue("WSID", r) Then
            For k = 0 To r.Count - 1
                If id <> 0 AndAlso BitConverter.ToUInt32(r.Data, k * 4) = id Then
                    Array.Clear(r.Data, k * 4, 4)
                    Return "device " & Hex(id) & " removed from " & k
                End If
            Next
        End If
        Return "device " & Hex(id) & " not found"
    End Function

End Class
