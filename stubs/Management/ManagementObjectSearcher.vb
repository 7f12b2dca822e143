' Stands in for System.Management.ManagementObjectSearcher (WMI queries), which Mono does not
' implement. "SELECT ... FROM Win32_PnPEntity" answers from the devices plugged in, listed in the
' text file named by the environment variable PNP_DEVICES, one a line:
' Name<TAB>HardwareID[;HardwareID...]. Other classes throw ManagementException, as WMI does.
Namespace Global.System.Management

    Public Class ManagementObjectSearcher
        Implements IDisposable
        Private ReadOnly queryString As String

        Public Sub New(ByVal scope As String, ByVal queryString As String)
            Me.queryString = queryString
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            If Not String.Equals(PnpDevices.ClassOf(queryString), "Win32_PnPEntity", StringComparison.OrdinalIgnoreCase) Then
                Throw New ManagementException("Invalid class")
            End If
            Dim lines As List(Of String) = Nothing
            ' The list may be in the middle of a rewrite: a few tries.
            For i As Integer = 1 To 5
                lines = PnpDevices.Lines()
                If lines IsNot Nothing Then Exit For
                Threading.Thread.Sleep(50)
            Next
            If lines Is Nothing Then Throw New ManagementException("Generic failure")

            Dim result As New List(Of ManagementObject)
            For Each line As String In lines
                Dim parts() As String = line.Split(ControlChars.Tab)
                Dim obj As New ManagementObject()
                obj.values("Name") = parts(0)
                obj.values("HardwareID") = If(parts.Length > 1 AndAlso parts(1) <> "", parts(1).Split(";"c), Nothing)
                result.Add(obj)
            Next
            Return New ManagementObjectCollection(result)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ' The device list behind Win32_PnPEntity and the watcher.
    Friend NotInheritable Class PnpDevices

        ' Non-empty lines of the PNP_DEVICES file: empty with no file, Nothing when it can't be read.
        Friend Shared Function Lines() As List(Of String)
            Dim result As New List(Of String)
            Dim path As String = Environment.GetEnvironmentVariable("PNP_DEVICES")
            If String.IsNullOrEmpty(path) OrElse Not IO.File.Exists(path) Then Return result
            Try
                For Each line As String In IO.File.ReadAllLines(path)
                    If line.Trim() <> "" Then result.Add(line.TrimEnd())
                Next
            Catch ex As IO.IOException
                Return Nothing
            End Try
            Return result
        End Function

        ' The class a WQL "SELECT ... FROM class [WHERE ...]" reads, or the text itself when it is
        ' a bare class name.
        Friend Shared Function ClassOf(ByVal query As String) As String
            Dim words() As String = query.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            For i As Integer = 0 To words.Length - 2
                If String.Equals(words(i), "FROM", StringComparison.OrdinalIgnoreCase) Then Return words(i + 1)
            Next
            Return query.Trim()
        End Function
    End Class

End Namespace
