' Drives the external SigFoxApi.exe tool found beside the application: each call runs it with one
' argument string, captures its standard output and error into private fields, and returns its
' exit code. Listing clients runs it with -cl, parses lines starting with " C " into parallel name
' and id lists, and fills formBase.cbxClienti with the names. Registering a device builds an -nd
' argument from four values, escapes and quotes it, and runs the tool the same way.
Imports System.IO
Imports System.Threading
Imports System.Text.RegularExpressions


Namespace SollaVo

    Public Class mySigfox
        ''' <summary>
        ''' Filled by SigFoxApi_Command and read by SigFoxApi_ListaClienti right after it returns.
        ''' </summary>
        Private SigFoxApi_sResultOut, SigFoxApi_sResultErr As String
        Private SigFoxApi_ExitCode As Integer
        Public SigFoxApi_Clienti As List(Of String)
        Public SigFoxApi_ClientiId As List(Of String)

        Private Enum SigFoxApi_ReturnCode
            OK = 0
            ARGS_ERROR = 1
            FILE_ERROR = 2
            HTTP_ERROR = 3
            EXCEPTION_ERROR = 4
            CLIENTE_SCONOSCIUTO = 5
            DEVICE_GIA_REGISTRATO = 6
            DEVICE_ALTRO_CLIENTE = 7
        End Enum

        Friend Function SigFoxApi_Command(ByVal cmd As String, ByVal timeout As Integer) As Integer
            Dim sApp As String
            Dim h As Process
            sApp = Application.StartupPath
            sApp = Path.Combine(sApp, "SigFoxApi.exe")
            ' Cleared first so that output from an earlier run is not read after a timeout.
            SigFoxApi_sResultErr = Nothing
            SigFoxApi_sResultOut = Nothing
            h = Process.Start(New ProcessStartInfo(sApp, cmd) With _
                                {.UseShellExecute = False, _
                                .RedirectStandardError = True, _
                                .RedirectStandardOutput = True, _
                                .CreateNoWindow = True})
            Try
                ' Both pipes are read while waiting, so large output cannot stall the tool.
                Dim tOut As Tasks.Task(Of String) = h.StandardOutput.ReadToEndAsync()
                Dim tErr As Tasks.Task(Of String) = h.StandardError.ReadToEndAsync()
                ' On timeout the process is killed and a fixed value is returned instead of an
                ' exit code, and SigFoxApi_ExitCode keeps its previous value.
                If Not h.WaitForExit(timeout) Then
                    h.Kill()
                    Return &HDEAD
                End If
                ' Result blocks until each pipe closes, which follows the exit.
                SigFoxApi_sResultOut = tOut.Result
                SigFoxApi_sResultErr = tErr.Result
                SigFoxApi_ExitCode = h.ExitCode
                Return SigFoxApi_ExitCode
            Finally
                h.Dispose()
            End Try
        End Function

        Friend Function SigFoxApi_ListaClienti() As Boolean
            Dim str() As String
            Dim x As String
            Dim i As Integer
            Dim s() As String

            formBase.cbxClienti.Items.Clear()
            ' A failure leaves the combo box empty and the lists from any earlier call unchanged.
            If SigFoxApi_Command("-cl", 10000) <> 0 Then
                Return False
            End If

            SigFoxApi_Clienti = New List(Of String)
            SigFoxApi_ClientiId = New List(Of String)

            str = Regex.Split(SigFoxApi_sResultOut, "\r\n")
            For i = 0 To str.Length - 1
                x = str(i)
                If x.StartsWith(" C ") Then
                    ' Each client line needs at least two colons, with the name as the second
                    ' field and the id as the third, so " C :North:17" gives "North" and "17".
                    s = x.Split(":"c)
                    SigFoxApi_Clienti.Add(s(1).Trim)
                    SigFoxApi_ClientiId.Add(s(2).Trim)
                End If
            Next

            For Each x In SigFoxApi_Clienti
                formBase.cbxClienti.Items.Add(x)
                If formBase.cbxClienti.Items.Count > 0 Then
                    formBase.cbxClienti.SelectedIndex = 0
                End If
            Next
            Return True

        End Function

        Friend Function SigFoxApi_RegistraDispositivo(ByVal sn As String, _
                                                      ByVal devId As String, _
                                                      ByVal devPac As String, _
                                                      ByVal cliId As String) As Integer
            Dim cmd As String
            cmd = String.Format("-nd:{0},{1},{2},{3}", sn, devId, devPac, cliId)
            ' Doubles backslashes before each quote and escapes the quote, then doubles trailing
            ' backslashes so the closing quote added next is not escaped, so a value ending in "\"
            ' ends in "\\" before quoting.
            cmd = Regex.Replace(Regex.Replace(cmd, "(\\*)""", "$1$1\"""), "(\\+)$", "$1$1")
            cmd = """" & cmd & """"
            Return SigFoxApi_Command(cmd, 10000)  ' 0=OK
        End Function

    End Class

End Namespace
