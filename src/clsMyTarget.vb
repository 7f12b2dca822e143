''' <summary>
''' Builds a table of slot descriptors. Each obj in a caller-supplied array gets a four-character
''' ASCII tag, an element count and a byte length. InitProgStruct4G and InitProgStruct2G fill the
''' same array shape with two different layouts. Each one first resets slots 0 to maxTarget−1 to a
''' placeholder, then writes the fixed entries from slot 0 upward, then writes ten dynamic entries
''' from startDynTarget. The shared fields maxProgTarget and endDynTarget keep the values from
''' whichever method ran last, for every instance. Callers must pass an array of at least maxTarget
''' elements and run one init method before reading those bounds.
''' </summary>
Public Class clsMyTarget
    ''' <summary>
    ''' One slot descriptor. The init methods set nmb to the slot index and subject to a fresh
    ''' four-byte ASCII array. They set lng to the base length plus the entry's own size, and start
    ''' lock and modif at False.
    ''' </summary>
    Public Structure obj ' содержание ячейки Slot
        Dim lock As Boolean
        ''' <summary>
        ''' Both reset loops set this to the slot's own array index, so after init Sj(k).nmb equals
        ''' k for every slot.
        ''' </summary>
        Dim nmb As Integer
        ''' <summary>
        ''' Always four bytes after init: either a tag or the placeholder "0000", which the scan
        ''' after the fixed entries compares against.
        ''' </summary>
        Dim subject() As Byte
        Dim index As Byte
        ''' <summary>
        ''' Element count of the entry, 1 unless an entry sets it. In many entries the bytes added
        ''' to lng are field times a per-element size, e.g. INTn in the 4G table: 32 × 2 = 64.
        ''' </summary>
        Dim field As Byte
        ''' <summary>
        ''' Total length: base 24 (27 when proto is 3) plus the entry's own byte count. VERS, for
        ''' example, ends at 29, or 32 with proto 3.
        ''' </summary>
        Dim lng As Integer
        Dim modif As Boolean      ' изменён
    End Structure

    ''' <summary>
    ''' First slot of the dynamic block. Both init methods write ten entries here, slots 200 to 209,
    ''' so the fixed tables (81 and 103 entries) must end below 200 or the dynamic writes would
    ''' replace them.
    ''' </summary>
    Public Const startDynTarget = 200
    ''' <summary>
    ''' Upper bound of the reset loops, which touch indices 0 to 299. The array passed in must have
    ''' at least this many elements, or the loop throws IndexOutOfRangeException.
    ''' </summary>
    Public Shared maxTarget As Integer = 300
    ''' <summary>
    ''' Stays 0 until an init method runs. It becomes 80 after the 4G layout and 103 after the 2G
    ''' layout, shared by all instances.
    ''' </summary>
    Public Shared maxProgTarget As Integer = 0
    ''' <summary>
    ''' Starts equal to startDynTarget and becomes 209, the inclusive index of the last dynamic
    ''' entry, after either init method.
    ''' </summary>
    Public Shared endDynTarget As Integer = startDynTarget

    ''' <summary>
    ''' Fills Sj with the 4G layout in three steps: reset every slot, write fixed entries 0 to 80,
    ''' then write dynamic entries 200 to 209 and update the shared bounds. proto only changes the
    ''' base length.
    ''' </summary>
    Public Sub InitProgStruct4G(proto As Integer, Sj() As obj)
        ' Base length shared by every slot, which each entry then adds its own size to. A slot
        ' that adds 1 ends at 25, or 28 when proto is 3.
        Dim Lng As Integer = 24 'Общая длина одного объекта
        If proto = 3 Then Lng = Lng + 3
        '*** инициализируем значения
        Dim i As Integer
        ' Resets all maxTarget slots before any entry is written. Slots that no entry claims, 81
        ' to 199 and 210 to 299, keep the placeholder tag, field 1 and the bare base length.
        For i = 0 To maxTarget - 1
            Sj(i).lock = False
            Sj(i).nmb = i
            ' GetBytes returns a new array on each call, so every slot holds its own four bytes
            ' rather than sharing one array.
            Sj(i).subject = System.Text.Encoding.ASCII.GetBytes("0000")
            Sj(i).index = 0
            ' Default count; entries below that don't set field keep this 1.
            Sj(i).field = 1
            Sj(i).lng = Lng
            Sj(i).modif = False
        Next
        ' узнать max номер объекта с тестовыми данными
        Dim i4 As Integer = 0
        ' VERS adds 5 bytes: lng 29, or 32 for proto 3.
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("VERS")
        Sj(i4).lng += 5
        i4 = i4 + 1 ' 1
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("FWnt")
        Sj(i4).lng += 4
        i4 = i4 + 1 ' 2
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("TELc")
        Sj(i4).field = 1
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 3
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("TELF")
        Sj(i4).field = 1
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 4
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("PCD3") ' Primary control domain 3
        Sj(i4).lng += 4
        i4 = i4 + 1 ' 5
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ASTO")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 6
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("RPTO")
        Sj(i4).lng += 2
        i4 = i4 + 1 ' 7
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("DTTO")
        ' DTTO has 3 elements and 6 added bytes, two per element, giving lng 30.
        Sj(i4).field = 3
        Sj(i4).lng += 6
        i4 = i4 + 1 ' 8
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("SYNT")
        ' SYNT has 4 elements of 2 bytes, 8 added, giving lng 32.
        Sj(i4).field = 4
        Sj(i4).lng += 8
        i4 = i4 + 1 ' 9
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("CLTR") ' Clock type
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 10
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("CLDL") ' Clock data length
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 11
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("LFTO") ' local time offset
        Sj(i4).lng += 2
        i4 = i4 + 1 ' 12
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("WSVt")
        Sj(i4).lng += 4
        i4 = i4 + 1 ' 13
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("WSVc")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 14
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("INFc")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 15
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("USFg")
        Sj(i4).field = 1
        Sj(i4).lng += 4
        i4 = i4 + 1 ' 16
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("SYSf")
        Sj(i4).lng += 4
        i4 = i4 + 1 ' 17
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("INTn")
        ' INTn holds 32 elements taking 64 bytes, two per element: lng 24 + 64 = 88, or 91 for
        ' proto 3. INTf below has the same sizes.
        Sj(i4).field = 32
        Sj(i4).lng += 64
        i4 = i4 + 1 ' 18
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("INTf")
        Sj(i4).field = 32
        Sj(i4).lng += 64
        i4 = i4 + 1 ' 19
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ACDL")
        Sj(i4).field = 32
        Sj(i4).lng += 2
        i4 = i4 + 1 ' 20
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("BTLO") ' Battery low
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 21
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("BTFL") ' Battery full
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 22
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("OUTM")
        ' OUTM holds 16 one-byte elements, lng 40. OUTT has the same sizes.
        Sj(i4).field = 16
        Sj(i4).lng += 16
        i4 = i4 + 1 ' 23
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("OUTT")
        Sj(i4).field = 16
        Sj(i4).lng += 16
        i4 = i4 + 1 ' 24
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("OUTx")
        Sj(i4).field = 32
        Sj(i4).lng += 32
        ' These two assignments replace the pair above. field ends at 70, and lng is rebuilt from
        ' the base rather than added to: 24 + 70 = 94 (97 for proto 3), not 24 + 32.
        Sj(i4).field = 70
        Sj(i4).lng = Lng + 70
        i4 = i4 + 1 ' 25
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("CMMt") ' Communication type
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 26
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("PINN") ' Primary id number
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 27
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("GPap")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 28
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("GPip")
        Sj(i4).field = 2
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 29
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("GPpt")
        Sj(i4).field = 2
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 30
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("USNm")
        ' USNm has count 31 but 32 added bytes, so here lng is not field times a whole element
        ' size.
        Sj(i4).field = 31
        Sj(i4).lng += 32
        i4 = i4 + 1 ' 31
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("GPRS")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 32
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("SMSn")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 33
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("SMSt")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 34
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("TIME")
        ' TIME keeps count 1 but adds 7 bytes, lng 31.
        Sj(i4).lng += 7
        i4 = i4 + 1 ' 35
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ID3M")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 36
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("CNTO")
        Sj(i4).field = 3
        Sj(i4).lng += 6
        i4 = i4 + 1 ' 37
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("OUTF")
        Sj(i4).field = 16
        Sj(i4).lng += 16
        i4 = i4 + 1 ' 38
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("BTPW") ' Battery powered
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 39
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("BTdl")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 40
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("DPdl") ' data power
        Sj(i4).lng += 2
        i4 = i4 + 1 ' 41
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("GPls") ' GPRS sleey
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 42
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("LSpr") ' Line for powering restart terminal
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 43
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("GPpr") ' GPRS probe
        Sj(i4).field = 2
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 44
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("GPcn")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 45
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("TCPH")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 46
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("TCPD")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 47
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("TCPG")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 48
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("TCPM")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 49
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("WRKm")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 50
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ALsm")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 51
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("TCbt")
        Sj(i4).field = 3
        Sj(i4).lng += 6
        i4 = i4 + 1 ' 52
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("INMd")
        Sj(i4).field = 16
        Sj(i4).lng += 16
        i4 = i4 + 1 ' 53
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("INFn")
        Sj(i4).field = 16
        Sj(i4).lng += 16
        i4 = i4 + 1 ' 54
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("GPun")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 55
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("GPup")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 56
        ' The tag contains two ampersands and is still four ASCII bytes, like every other tag.
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("IN&&")
        Sj(i4).field = 32
        Sj(i4).lng += 32
        i4 = i4 + 1 ' 57
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("INFg")
        Sj(i4).field = 32
        ' INFg has 32 elements of 2 bytes, 64 added, lng 88.
        Sj(i4).lng += 64
        i4 = i4 + 1 ' 58
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("AMAs")
        Sj(i4).lng += 4
        i4 = i4 + 1 ' 59
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("AMEn")
        Sj(i4).lng += 4
        i4 = i4 + 1 ' 60
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("AMEx")
        Sj(i4).lng += 4
        i4 = i4 + 1 ' 61
        ' In this layout ARMk has count 1 with 64 added bytes, lng 88. The 2G layout uses count 3
        ' and 192 bytes.
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ARMk")
        Sj(i4).field = 1
        Sj(i4).lng += 64
        i4 = i4 + 1 ' 62
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ALMt")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 63
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ALMp")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 64
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ALMc")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 65
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("TPMd") ' Temperature domain
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 66
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("TPFg") ' Temperature flags
        Sj(i4).lng += 2
        i4 = i4 + 1 ' 67
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("SNBl") ' Signal notching battery low level
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 68
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("SNSl") ' Signal notching solar  level
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 69
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("WSBt") ' Weekly schedule block
        Sj(i4).field = 1
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 70
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("INAc") ' Indication activated
        ' INAc has 16 elements of 2 bytes, 32 added, lng 56.
        Sj(i4).field = 16
        Sj(i4).lng += 32
        i4 = i4 + 1 ' 71
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("SMU4")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 72
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("SMU2")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 73
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("SMU3")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 74
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("INtg")
        Sj(i4).field = 32
        Sj(i4).lng += 32
        i4 = i4 + 1 ' 75
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("CMMd")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 76
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ITid")
        Sj(i4).field = 1
        Sj(i4).lng += 2
        i4 = i4 + 1 ' 77
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ITen")
        Sj(i4).field = 1
        Sj(i4).lng += 2
        i4 = i4 + 1 ' 78
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ITmd")
        Sj(i4).field = 1
        Sj(i4).lng += 2
        i4 = i4 + 1 ' 79
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ITmz")
        Sj(i4).field = 1
        Sj(i4).lng += 2
        i4 = i4 + 1 ' 80
        ' ITcz is the last fixed entry, at slot 80.
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ITcz")
        Sj(i4).field = 1
        Sj(i4).lng += 2

        ' Byte form of the "0000" placeholder from the reset loop; 48 is the ASCII code of '0'.
        Dim zero4 = New Byte() {48, 48, 48, 48}
        ' Scans from slot 0 and stops at the first slot whose subject still equals the
        ' placeholder; with the entries above, that is slot 81. SequenceEqual compares bytes, not
        ' array references, so a separate GetBytes array still matches.
        For i = 0 To maxTarget - 1
            If Sj(i).subject.SequenceEqual(zero4) Then Exit For

        Next
        ' Fixed entries occupy slots 0 to 80, and the value stored here is 80.
        maxProgTarget = 80

        ' Dynamic entries start at slot 200 however many fixed entries were written, and i is
        ' reused as the slot cursor.
        i = startDynTarget
        ' ZNst has 8 elements and 1023 added bytes, lng 1047 (1050 for proto 3). Every dynamic
        ' entry except INMd adds 1023.
        Sj(i).subject = System.Text.Encoding.ASCII.GetBytes("ZNst") ' Zone status
        Sj(i).field = 8
        Sj(i).lng += 1023
        i = i + 1
        Sj(i).subject = System.Text.Encoding.ASCII.GetBytes("ARin") ' Alarm registr
        Sj(i).field = 1
        Sj(i).lng += 1023
        i = i + 1
        Sj(i).subject = System.Text.Encoding.ASCII.GetBytes("SRin") ' State registr
        Sj(i).field = 1
        Sj(i).lng += 1023
        i = i + 1
        Sj(i).subject = System.Text.Encoding.ASCII.GetBytes("OTst") ' Object status
        Sj(i).field = 32
        Sj(i).lng += 1023
        i = i + 1
        ' ACst, BTst and TPst set no field, so they keep the count 1 from the reset.
        Sj(i).subject = System.Text.Encoding.ASCII.GetBytes("ACst") ' Activated
        Sj(i).lng += 1023
        i = i + 1
        Sj(i).subject = System.Text.Encoding.ASCII.GetBytes("BTst") ' Battery status
        Sj(i).lng += 1023
        i = i + 1
        Sj(i).subject = System.Text.Encoding.ASCII.GetBytes("TPst") ' Temperature status
        Sj(i).lng += 1023
        i = i + 1
        Sj(i).subject = System.Text.Encoding.ASCII.GetBytes("INst") ' Input status
        Sj(i).field = 16
        Sj(i).lng += 1023
        i = i + 1
        Sj(i).subject = System.Text.Encoding.ASCII.GetBytes("ALst") ' Alarm status
        Sj(i).field = 1
        Sj(i).lng += 1023
        i = i + 1
        ' The same tag sits at fixed slot 53 with count 16 and 16 added bytes. Here it has count
        ' 64 and 64 bytes, lng 88, so the two entries differ only by slot and sizes.
        Sj(i).subject = System.Text.Encoding.ASCII.GetBytes("INMd") ' intputMask
        Sj(i).field = 64                                         ' 2d размерность 64*64
        Sj(i).lng += 64

        ' i now points at the last dynamic slot, 200 + 9 = 209, so endDynTarget is an inclusive
        ' bound.
        endDynTarget = i
    End Sub
    ''' <summary>
    ''' Builds the 2G layout in the same three steps as InitProgStruct4G. The fixed table is longer
    ''' (slots 0 to 102) and many counts are larger. The same tag can therefore sit at different
    ''' slots in the two layouts, e.g. OUTx at 24 in 4G and 25 here.
    ''' </summary>
    Public Sub InitProgStruct2G(proto As Integer, Sj() As obj)
        ' Same base as the 4G method: 24, or 27 when proto is 3.
        Dim Lng As Integer = 24 'Общая длина одного объекта
        If proto = 3 Then Lng = Lng + 3
        '*** инициализируем значения
        Dim i As Integer
        ' Full reset of slots 0 to 299, as in the 4G method, replacing whatever a previous init
        ' call wrote.
        For i = 0 To maxTarget - 1
            Sj(i).lock = False
            Sj(i).nmb = i
            Sj(i).subject = System.Text.Encoding.ASCII.GetBytes("0000")
            Sj(i).index = 0
            Sj(i).field = 1
            Sj(i).lng = Lng
            Sj(i).modif = False
        Next
        ' узнать max номер объекта с тестовыми данными
        Dim i4 As Integer = 0
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("VERS")
        Sj(i4).lng += 5
        i4 = i4 + 1 ' 1
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("FWnt")
        Sj(i4).lng += 4
        i4 = i4 + 1 ' 2
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("TELc")
        ' TELc has count 7 and 7 bytes here, lng 31, against count 1 and 1 byte in the 4G table.
        Sj(i4).field = 7
        Sj(i4).lng += 7
        i4 = i4 + 1 ' 3
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("TELF")
        Sj(i4).field = 7
        Sj(i4).lng += 7
        i4 = i4 + 1 ' 4
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("PCD3") ' Primary control domain 3
        Sj(i4).lng += 4
        i4 = i4 + 1 ' 5
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ASTO")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 6
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("RPTO")
        Sj(i4).lng += 2
        i4 = i4 + 1 ' 7
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("DTTO")
        Sj(i4).field = 3
        Sj(i4).lng += 6
        i4 = i4 + 1 ' 8
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("SYNT")
        Sj(i4).field = 4
        Sj(i4).lng += 8
        i4 = i4 + 1 ' 9
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("CLTR") ' Clock type
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 10
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("CLDL") ' Clock data length
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 11
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("LFTO") ' local time offset
        Sj(i4).lng += 2
        i4 = i4 + 1 ' 12
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("WSVt")
        Sj(i4).lng += 4
        i4 = i4 + 1 ' 13
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("WSVc")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 14
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("INFc")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 15
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("USFg")
        ' USFg has 32 elements of 4 bytes, 128 added, lng 152.
        Sj(i4).field = 32
        Sj(i4).lng += 128
        i4 = i4 + 1 ' 16
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("SYSf")
        Sj(i4).lng += 4
        i4 = i4 + 1 ' 17
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("INTn")
        ' INTn has 64 elements of 2 bytes, 128 added, lng 152. INTf below matches it.
        Sj(i4).field = 64
        Sj(i4).lng += 128
        i4 = i4 + 1 ' 18
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("INTf")
        Sj(i4).field = 64
        Sj(i4).lng += 128
        i4 = i4 + 1 ' 19
        ' WSPt has no 4G counterpart, and it moves every later entry one slot further than in the
        ' 4G table: ACDL is at 19 there and 20 here.
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("WSPt")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 20
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ACDL")
        Sj(i4).field = 32
        Sj(i4).lng += 2
        i4 = i4 + 1 ' 21
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("BTLO") ' Battery low
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 22
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("BTFL") ' Battery full
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 23
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("OUTM")
        Sj(i4).field = 32
        Sj(i4).lng += 32
        i4 = i4 + 1 ' 24
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("OUTT")
        Sj(i4).field = 32
        Sj(i4).lng += 32
        i4 = i4 + 1 ' 25
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("OUTx")
        ' OUTx has count 96 and 96 bytes, lng 120, and unlike the 4G entry it is set only once.
        Sj(i4).field = 96
        Sj(i4).lng += 96
        i4 = i4 + 1 ' 26
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("CMMt") ' Communication type
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 27
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("PINN") ' Primary id number
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 28
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("GPap")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 29
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("GPip")
        Sj(i4).field = 2
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 30
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("GPpt")
        Sj(i4).field = 2
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 31
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("USNm")
        Sj(i4).field = 31
        Sj(i4).lng += 32
        i4 = i4 + 1 ' 32
        ' USPw, placed after USNm, shifts the later entries another slot: GPRS is at 31 in the 4G
        ' table and 33 here.
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("USPw")
        Sj(i4).field = 32
        Sj(i4).lng += 32
        i4 = i4 + 1 ' 33
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("GPRS")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 34
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("SMSn")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 35
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("SMSt")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 36
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("TIME")
        Sj(i4).lng += 7
        i4 = i4 + 1 ' 37
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ID3M")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 38
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("CNTO")
        Sj(i4).field = 3
        Sj(i4).lng += 6
        i4 = i4 + 1 ' 39
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("OUTF")
        Sj(i4).field = 32
        Sj(i4).lng += 32
        i4 = i4 + 1 ' 40
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("BTPW") ' Battery powered
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 41
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("M485")
        Sj(i4).field = 16
        Sj(i4).lng += 16
        i4 = i4 + 1 ' 42
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("F485")
        Sj(i4).lng += 2
        i4 = i4 + 1 ' 43
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("BTdl")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 44
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("DPdl") ' data power
        Sj(i4).lng += 2
        i4 = i4 + 1 ' 45
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("GPls") ' GPRS sleey
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 46
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("LSpr") ' Line for powering restart terminal
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 47
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("GPpr") ' GPRS probe
        Sj(i4).field = 2
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 48
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("GPcn")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 49
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("TCPH")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 50
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("TCPD")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 51
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("TCPG")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 52
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("TCPM")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 53
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("WRKm")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 54
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ALsm")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 55
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("TCbt")
        Sj(i4).field = 3
        Sj(i4).lng += 6
        i4 = i4 + 1 ' 56
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("INMd")
        Sj(i4).field = 64
        Sj(i4).lng += 64
        i4 = i4 + 1 ' 57
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("INFn")
        Sj(i4).field = 64
        Sj(i4).lng += 64
        i4 = i4 + 1 ' 58
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("GPun")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 59
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("GPup")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 60
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("IN&&")
        Sj(i4).field = 64
        Sj(i4).lng += 64
        i4 = i4 + 1 ' 61
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("INFg")
        Sj(i4).field = 64
        ' INFg has 64 elements of 2 bytes, 128 added, lng 152.
        Sj(i4).lng += 128
        i4 = i4 + 1 ' 62
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("INNm")
        Sj(i4).field = 64
        Sj(i4).lng += 64
        i4 = i4 + 1 ' 63
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("AMAs")
        Sj(i4).lng += 4
        i4 = i4 + 1 ' 64
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("AMEn")
        Sj(i4).lng += 4
        i4 = i4 + 1 ' 65
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("AMEx")
        Sj(i4).lng += 4
        i4 = i4 + 1 ' 66
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ARMk")
        ' ARMk has 3 elements of 64 bytes, 3 × 64 = 192, lng 216.
        Sj(i4).field = 3
        Sj(i4).lng += 192
        i4 = i4 + 1 ' 67
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ALMt")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 68
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ALMp")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 69
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ALMc")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 70
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("TPMd") ' Temperature domain
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 71
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("TPFg") ' Temperature flags
        Sj(i4).lng += 2
        i4 = i4 + 1 ' 72
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("SNBl") ' Signal notching battery low level
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 73
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("SNSl") ' Signal notching solar  level
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 74
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("WSTy") ' Weekly schedule type
        ' WSTy and the WSMo entry below each hold 88 one-byte elements, lng 112.
        Sj(i4).field = 88
        Sj(i4).lng += 88
        i4 = i4 + 1 ' 75
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("WSMo") ' Weekly schedule mode
        Sj(i4).field = 88
        Sj(i4).lng += 88
        i4 = i4 + 1 ' 76
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("WSLk") ' Weekly schedule lock
        Sj(i4).field = 88
        ' WSLk has 88 elements of 5 bytes, 88 × 5 = 440, lng 464, the largest fixed entry in
        ' either layout.
        Sj(i4).lng += 440
        i4 = i4 + 1 ' 77
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("WSBt") ' Weekly schedule block
        ' WSBt has count 64 here against count 1 in the 4G table, adding 64 bytes instead of 1.
        Sj(i4).field = 64
        Sj(i4).lng += 64
        i4 = i4 + 1 ' 78
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("INAc") ' Indication activated
        Sj(i4).field = 64
        ' INAc has 64 elements of 2 bytes, 128 added, lng 152.
        Sj(i4).lng += 128
        i4 = i4 + 1 ' 79
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("SMUt")
        Sj(i4).field = 8
        Sj(i4).lng += 8
        i4 = i4 + 1 ' 80
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("SMUf")
        Sj(i4).field = 8
        ' SMUf has 8 elements of 4 bytes, 32 added, lng 56, while SMUt above takes one byte per
        ' element.
        Sj(i4).lng += 32
        i4 = i4 + 1 ' 81
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("SMU4")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 82
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("SMU2")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 83
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("SMU3")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 84
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("SMcn")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 85
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("SMct")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 86
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("SMcd")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 87
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("WSID") ' Weekly schedule indication duration
        Sj(i4).field = 88
        ' WSID has 88 elements of 4 bytes, 352 added, lng 376.
        Sj(i4).lng += 352
        i4 = i4 + 1 ' 88
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("INtg") ' Input tag
        Sj(i4).field = 32
        Sj(i4).lng += 32
        i4 = i4 + 1 ' 89
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("THPw")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 90
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("THFg")
        Sj(i4).lng += 4
        i4 = i4 + 1 ' 91
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("VXUt")
        Sj(i4).field = 2
        Sj(i4).lng += 2
        i4 = i4 + 1 ' 92
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("VXCE")
        Sj(i4).lng += 4
        i4 = i4 + 1 ' 93
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("VXtr")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 94
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("VXrp")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 95
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("VXMS")
        Sj(i4).lng += 4
        i4 = i4 + 1 ' 96
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("VXum")
        ' VXum holds 48 one-byte elements, lng 72.
        Sj(i4).field = 48
        Sj(i4).lng += 48
        i4 = i4 + 1 ' 97
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("CMMd")
        Sj(i4).lng += 1
        i4 = i4 + 1 ' 98
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ITid")
        Sj(i4).field = 1
        Sj(i4).lng += 2
        i4 = i4 + 1 ' 99
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ITen")
        Sj(i4).field = 1
        Sj(i4).lng += 2
        i4 = i4 + 1 ' 100
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ITmd")
        Sj(i4).field = 1
        Sj(i4).lng += 2
        i4 = i4 + 1 ' 101
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ITmz")
        Sj(i4).field = 1
        Sj(i4).lng += 2
        i4 = i4 + 1 ' 102
        ' ITcz is the last fixed entry in this layout, at slot 102.
        Sj(i4).subject = System.Text.Encoding.ASCII.GetBytes("ITcz")
        Sj(i4).field = 1
        Sj(i4).lng += 2
        ' Same placeholder scan as in the 4G method; with this table it stops at slot 103.
        Dim zero4 = New Byte() {48, 48, 48, 48}
        For i = 0 To maxTarget - 1
            If Sj(i).subject.SequenceEqual(zero4) Then Exit For

        Next
        ' Fixed entries occupy slots 0 to 102, so 103 is also their count.
        maxProgTarget = 103

        ' The dynamic block is written exactly as in the 4G method: slots 200 to 209 with the same
        ' tags, counts and lengths.
        i = startDynTarget
        Sj(i).subject = System.Text.Encoding.ASCII.GetBytes("ZNst") ' Zone status
        Sj(i).field = 8
        Sj(i).lng += 1023
        i = i + 1
        Sj(i).subject = System.Text.Encoding.ASCII.GetBytes("ARin") ' Alarm registr
        Sj(i).field = 1
        Sj(i).lng += 1023
        i = i + 1
        Sj(i).subject = System.Text.Encoding.ASCII.GetBytes("SRin") ' State registr
        Sj(i).field = 1
        Sj(i).lng += 1023
        i = i + 1
        Sj(i).subject = System.Text.Encoding.ASCII.GetBytes("OTst") ' Object status
        Sj(i).field = 32
        Sj(i).lng += 1023
        i = i + 1
        Sj(i).subject = System.Text.Encoding.ASCII.GetBytes("ACst") ' Activated
        Sj(i).lng += 1023
        i = i + 1
        Sj(i).subject = System.Text.Encoding.ASCII.GetBytes("BTst") ' Battery status
        Sj(i).lng += 1023
        i = i + 1
        Sj(i).subject = System.Text.Encoding.ASCII.GetBytes("TPst") ' Temperature status
        Sj(i).lng += 1023
        i = i + 1
        Sj(i).subject = System.Text.Encoding.ASCII.GetBytes("INst") ' Input status
        Sj(i).field = 16
        Sj(i).lng += 1023
        i = i + 1
        Sj(i).subject = System.Text.Encoding.ASCII.GetBytes("ALst") ' Alarm status
        Sj(i).field = 1
        Sj(i).lng += 1023
        i = i + 1
        ' As in the 4G layout, this tag also occurs in the fixed table, here at slot 56 with the
        ' same count 64 and 64 bytes.
        Sj(i).subject = System.Text.Encoding.ASCII.GetBytes("INMd") ' intputMask
        Sj(i).field = 64                                         ' 2d размерность 64*64
        Sj(i).lng += 64

        ' Same inclusive bound as the 4G method, 209.
        endDynTarget = i
    End Sub

End Class
