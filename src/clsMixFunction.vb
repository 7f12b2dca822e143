Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Text.RegularExpressions

''' <summary>
''' Network helpers of the service page: local and public IP, hex digits of the monitor.
''' </summary>
Public Class clsMixFunction

    ''' <summary>
    ''' Fills target with this machine's IPv4 addresses, loopback last, so it is never empty.
    ''' </summary>
    Public Sub GetLocalIpAddress(target As ComboBox)
        Dim lst As New List(Of String)
        Try
            For Each ni In NetworkInterface.GetAllNetworkInterfaces()
                If ni.OperationalStatus = OperationalStatus.Down Then Continue For
                For Each ua In ni.GetIPProperties().UnicastAddresses
                    If ua.Address.AddressFamily = AddressFamily.InterNetwork AndAlso Not IPAddress.IsLoopback(ua.Address) Then
                        If Not lst.Contains(ua.Address.ToString) Then lst.Add(ua.Address.ToString)
                    End If
                Next
            Next
        Catch ex As Exception
        End Try
        lst.Add(IPAddress.Loopback.ToString)
        target.Items.Clear()
        For Each s In lst
            target.Items.Add(s)
        Next
    End Sub

    ''' <summary>
    ''' One hex digit to 0..15; anything else (also the Chr(0) of a missing digit) gives 0.
    ''' </summary>
    Public Function ConvertCharToByte(c As Char) As Byte
        Dim v As Integer = "0123456789ABCDEF".IndexOf(Char.ToUpperInvariant(c))
        If v < 0 Then Return 0
        Return CByte(v)
    End Function

    ''' <summary>
    ''' Asks the what-is-my-address service of My.Settings.ExternalIpUrl and returns the first IPv4
    ''' address in its answer (plain text or a page). Nothing on any failure.
    ''' </summary>
    Public Function GetExternalIp() As String
        Try
            Dim req = CType(WebRequest.Create(My.Settings.ExternalIpUrl), HttpWebRequest)
            req.Timeout = 5000
            req.ReadWriteTimeout = 5000
            Dim body As String
            Using resp = req.GetResponse(), rd As New IO.StreamReader(resp.GetResponseStream())
                body = rd.ReadToEnd()
            End Using
            Dim m = Regex.Match(body, "\b\d{1,3}(\.\d{1,3}){3}\b")
            Dim ip As IPAddress = Nothing
            If m.Success AndAlso IPAddress.TryParse(m.Value, ip) Then Return ip.ToString
        Catch ex As Exception
        End Try
        Return Nothing
    End Function

End Class
