' Stand-in for System.Data.OleDb.OleDbConnection (Jet 4.0 OLE DB provider, not implemented under
' Mono): the Access file named by Data Source is an SQLite file, opened through Mono.Data.Sqlite.
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Inner As New SqliteConnection
        Private ReadOnly source As String

        Shared Sub New()
            ' Access functions used by the given SQL
            SqliteFunction.RegisterFunction(GetType(AccessCInt))
        End Sub

        Public Sub New(connectionString As String)
            Dim b As New Common.DbConnectionStringBuilder
            b.ConnectionString = connectionString
            If b.ContainsKey("Data Source") Then source = b("Data Source").ToString
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            Dim cs As New SqliteConnectionStringBuilder
            cs.DataSource = JetPath(source)
            cs.FailIfMissing = True
            Inner.ConnectionString = cs.ToString
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        ' As Jet on Windows: backslashes are separators and names match without regard to case.
        Private Shared Function JetPath(path As String) As String
            If String.IsNullOrEmpty(path) Then Throw New ArgumentException("Data Source mancante")
            Dim p As String = path.Replace("\"c, "/"c)
            Dim cur As String = If(p.StartsWith("/"), "/", ".")
            For Each seg As String In p.Split(New Char() {"/"c}, StringSplitOptions.RemoveEmptyEntries)
                Dim nxt As String = IO.Path.Combine(cur, seg)
                If Not File.Exists(nxt) AndAlso Not Directory.Exists(nxt) Then
                    nxt = Nothing
                    If Directory.Exists(cur) Then
                        For Each e As String In Directory.GetFileSystemEntries(cur)
                            If String.Equals(IO.Path.GetFileName(e), seg, StringComparison.OrdinalIgnoreCase) Then nxt = e : Exit For
                        Next
                    End If
                    If nxt Is Nothing Then Throw New FileNotFoundException("Could not find file '" & path & "'.", path)
                End If
                cur = nxt
            Next
            If Not File.Exists(cur) Then Throw New FileNotFoundException("Could not find file '" & path & "'.", path)
            Return cur
        End Function
    End Class

    ' Access CInt: rounds to the nearest Integer, half to even, as Visual Basic's CInt does.
    <SqliteFunction(Name:="CInt", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class AccessCInt
        Inherits SqliteFunction

        Public Overrides Function Invoke(args() As Object) As Object
            If args(0) Is Nothing OrElse IsDBNull(args(0)) Then Return DBNull.Value
            Return CInt(args(0))
        End Function
    End Class

End Namespace
