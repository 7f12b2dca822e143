' Stand-in for SigFoxApi.exe, the Sigfox registration tool that SollaVo/mySigfox.vb runs from the
' program's folder. Customers and devices are kept in a text file (SIGFOX_DATA, or SigFoxApi.txt
' beside this exe), one a line:  C<TAB>id<TAB>name  and  D<TAB>devId<TAB>customer id<TAB>sn<TAB>pac.
'   -cl                       lists the customers as " C :name:id" lines
'   -nd:sn,devId,pac,cliId    registers a device under a customer
' Exit codes as mySigfox reads them: 0 ok, 1 bad arguments, 2 file error, 5 unknown customer,
' 6 device already registered, 7 device of another customer.
Module Program

    Function Main(args As String()) As Integer
        Dim dataFile = Environment.GetEnvironmentVariable("SIGFOX_DATA")
        If String.IsNullOrEmpty(dataFile) Then dataFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SigFoxApi.txt")
        If args.Length <> 1 Then Return 1
        Dim rows As New List(Of String())
        Try
            If File.Exists(dataFile) Then
                rows = File.ReadAllLines(dataFile).Where(Function(l) l.Trim <> "").Select(Function(l) l.Split(ControlChars.Tab)).ToList()
            End If
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
            Return 2
        End Try
        Console.Out.NewLine = vbCrLf

        If args(0) = "-cl" Then
            For Each r In rows.Where(Function(x) x(0) = "C")
                Console.WriteLine(" C :{0}:{1}", r(2), r(1))
            Next
            Return 0
        End If

        If Not args(0).StartsWith("-nd:") Then Return 1
        Dim p = args(0).Substring(4).Split(","c).Select(Function(x) x.Trim).ToArray()
        If p.Length <> 4 Then Return 1
        Dim sn = p(0), devId = p(1), pac = p(2), cliId = p(3)
        If Not rows.Any(Function(x) x(0) = "C" AndAlso x(1) = cliId) Then
            Console.WriteLine("Cliente sconosciuto: " & cliId)
            Return 5
        End If
        Dim dev = rows.FirstOrDefault(Function(x) x(0) = "D" AndAlso x(1) = devId)
        If dev IsNot Nothing Then
            Console.WriteLine("Device {0} registrato con il cliente {1}", devId, dev(2))
            Return If(dev(2) = cliId, 6, 7)
        End If
        Try
            File.AppendAllText(dataFile, String.Join(ControlChars.Tab, {"D", devId, cliId, sn, pac}) & vbLf)
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
            Return 2
        End Try
        Console.WriteLine("Device {0} registrato", devId)
        Return 0
    End Function

End Module
