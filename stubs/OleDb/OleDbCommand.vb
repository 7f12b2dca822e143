' Stand-in for System.Data.OleDb.OleDbCommand (Jet 4.0 OLE DB provider, not implemented under
' Mono): runs the given SQL on SQLite, binding the parameters by position as OleDb does.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand
        Implements IDisposable

        Public Property CommandText As String
        ''' <summary>
        ''' CommandType is never read here, so every command runs as SQL text; the real OleDbCommand
        ''' runs a stored query by that name when it is StoredProcedure.
        ''' </summary>
        Public Property CommandType As CommandType = CommandType.Text
        Public Property CommandTimeout As Integer = 30
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using c As SqliteCommand = ToSqlite()
                Return c.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Dim c As SqliteCommand = ToSqlite()
            Return New OleDbDataReader(c.ExecuteReader(), c)
        End Function

        ' The n-th parameter added fills the n-th placeholder named in the text (string literals skipped).
        Friend Function ToSqlite() As SqliteCommand
            Dim c As New SqliteCommand(CommandText, Connection.Inner)
            c.CommandTimeout = CommandTimeout
            Dim names As New List(Of String)
            For Each m As Match In Regex.Matches(CommandText, "'[^']*'|""[^""]*""|\[[^\]]*\]|[@:$][A-Za-z_]\w*")
                If Not "'""[".Contains(m.Value(0)) AndAlso Not names.Contains(m.Value) Then names.Add(m.Value)
            Next
            For i As Integer = 0 To Math.Min(names.Count, Parameters.Count) - 1
                c.Parameters.AddWithValue(names(i), Parameters(i).Value)
            Next
            Return c
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly list As New List(Of OleDbParameter)

        ''' <summary>
        ''' The name is dropped here, while OleDb keeps it as ParameterName.
        ''' </summary>
        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Dim p As New OleDbParameter With {.Value = value}
            list.Add(p)
            Return p
        End Function

        Public Sub Clear()
            list.Clear()
        End Sub

        Friend ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property

        Default Friend ReadOnly Property Item(index As Integer) As OleDbParameter
            Get
                Return list(index)
            End Get
        End Property
    End Class

    Public Class OleDbParameter
        Friend Property Value As Object
    End Class

End Namespace
