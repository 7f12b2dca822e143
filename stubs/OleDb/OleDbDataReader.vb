' Stand-in for System.Data.OleDb.OleDbDataReader and OleDbDataAdapter (Jet 4.0 OLE DB provider,
' not implemented under Mono): read the rows of an SQLite query.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Unlike the real reader, this one is not IDisposable, so it cannot go in a Using block; Close
    ''' also disposes the SQLite command.
    ''' </summary>
    Public Class OleDbDataReader
        Private ReadOnly rd As SqliteDataReader
        Private ReadOnly cmd As SqliteCommand

        Friend Sub New(reader As SqliteDataReader, command As SqliteCommand)
            rd = reader
            cmd = command
        End Sub

        Public Function Read() As Boolean
            Return rd.Read()
        End Function

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return rd(GetOrdinal(name))
            End Get
        End Property

        Public Function GetOrdinal(name As String) As Integer
            Return rd.GetOrdinal(name)
        End Function

        Public Function GetString(ordinal As Integer) As String
            Return rd.GetString(ordinal)
        End Function

        Public Sub Close()
            rd.Close()
            cmd.Dispose()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly cmd As OleDbCommand

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As OleDbCommand)
            cmd = selectCommand
        End Sub

        ' Opens the connection if closed and leaves it as it found it.
        Public Function Fill(dataTable As DataTable) As Integer
            Dim wasClosed As Boolean = cmd.Connection.State = ConnectionState.Closed
            If wasClosed Then cmd.Connection.Open()
            Try
                Using c As SqliteCommand = cmd.ToSqlite(), da As New SqliteDataAdapter(c)
                    Return da.Fill(dataTable)
                End Using
            Finally
                If wasClosed Then cmd.Connection.Close()
            End Try
        End Function
    End Class

End Namespace
