' Stands in for the public "what is my IP address" HTTP service that clsMixFunction.GetExternalIp
' asks (address in the user setting ExternalIpUrl, default http://127.0.0.1:8089/).
' It answers every GET, on 127.0.0.1 only, with the address the request came from, as plain text.
' Usage: mono PublicIp.exe [port]   (default 8089)
Imports System.Net
Imports System.Text

Module Program

    Sub Main(args As String())
        Dim port As Integer = 8089
        If args.Length > 0 AndAlso Not Integer.TryParse(args(0), port) Then
            Console.Error.WriteLine("usage: PublicIp.exe [port]")
            Environment.ExitCode = 1
            Return
        End If
        Dim lst As New HttpListener()
        lst.Prefixes.Add("http://127.0.0.1:" & port & "/")
        lst.Start()
        Console.WriteLine("PublicIp listening on http://127.0.0.1:" & port & "/")
        While True
            Dim ctx = lst.GetContext()
            Try
                Console.WriteLine(ctx.Request.HttpMethod & " from " & ctx.Request.RemoteEndPoint.ToString())
                Dim resp = ctx.Response
                If ctx.Request.HttpMethod = "GET" Then
                    Dim body = Encoding.ASCII.GetBytes(ctx.Request.RemoteEndPoint.Address.ToString())
                    resp.ContentType = "text/plain"
                    resp.ContentLength64 = body.Length
                    resp.OutputStream.Write(body, 0, body.Length)
                Else
                    resp.StatusCode = 405
                End If
                resp.Close()
            Catch ex As Exception
                Console.Error.WriteLine(ex.Message)
            End Try
        End While
    End Sub

End Module
