' Wraps Jet OLE DB access to a few tables. It builds the connection string from a database file
' name, loads whole tables or filtered rows into BindingSources for grid binding, inserts and
' updates rows, and looks up single values through data readers. Each method opens its own
' connection from the connection string passed in and closes it on its normal path, so no
' connection is kept between calls. Table and column names are concatenated into the SQL text,
' while values go through OleDb parameters, which the provider binds by position rather than by
' name. Most failures are shown with MsgBox and turned into a False or Nothing result instead of
' an exception.
Imports System.Data.OleDb
Imports System.IO
Imports System

''' <summary>
''' Mixes Shared and instance methods; the class has no fields, so any instance behaves the same as
''' any other.
''' </summary>
Public Class clsOleDB

    ''' <summary>
    ''' Runs the command through a data adapter and wraps the filled DataTable in a new
    ''' BindingSource; result is True only when a BindingSource is returned. Fill opens the
    ''' command's connection if it is closed and closes it again, but leaves an already open
    ''' connection open, so callers that open it first must close it afterwards.
    ''' </summary>
    Public Shared Function GetBindingSource(cmd As OleDbCommand, ByRef result As Boolean) As BindingSource
        Try
            Dim dtSource As New BindingSource
            Dim dt As New OleDbDataAdapter(cmd)
            Dim dt2 As New DataTable

            ' Allows up to 240 seconds before the query times out; it is set before Fill runs the
            ' command.
            cmd.CommandTimeout = 240

            ' A fill error is shown to the user here, and GetRecords and GetRecordsByID then show
            ' a second message of their own for the same failure.
            Try
                dt.Fill(dt2)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, "Errore in GetBindingSource")
                result = False
                Return Nothing
            End Try

            dtSource.DataSource = dt2
            result = True
            Return dtSource
        Catch ex As Exception
            result = False
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Inserts one row with the seven listed columns and returns True when at least one row is
    ''' affected. On an exception it shows a message and the function ends without a Return, so the
    ''' caller receives False.
    ''' </summary>
    Public Function InsertNewRecordParam(connString As String, tab As String, v1 As String, v2 As String, v3 As String, v4 As String, v5 As String, v6 As String, v7 As String) As Boolean

        'Creates a connection to DB
        Dim oleConn = New OleDbConnection(connString)

        'Creates a command object
        Dim oleCmd = New OleDbCommand

        'Create a multiline string that states the query and wildcards when to put the parameters
        Dim sqlIsert = "INSERT INTO " + tab + " (Codice,Ident,Tipo,Tempo,Versione,Parametri,NoteInst) VALUES(@v1,@v2,@v3,@v4,@v5,@v6,@v7)"
        oleCmd.Parameters.Clear()
        Try

            'Inizzializes the command object
            oleCmd.CommandText = sqlIsert
            oleCmd.CommandType = CommandType.Text

            'The values are injected into the parameter collection
            With oleCmd
                ' OleDb binds parameters by position, not by name, so these seven calls must stay
                ' in the same order as the placeholders in the VALUES list; the names given here
                ' are never matched against @v1..@v7.
                .Parameters.AddWithValue("@Codice", v1)
                .Parameters.AddWithValue("@Ident", v2)
                .Parameters.AddWithValue("@Tipo", v3)
                .Parameters.AddWithValue("@Tempo", v4)
                .Parameters.AddWithValue("@Versione", v5)
                .Parameters.AddWithValue("@Parametri", v6)
                .Parameters.AddWithValue("@NoteInst", v7)
                .Connection = oleConn
            End With

            ' The connection was created just above, so it is closed at this point and this always
            ' opens it.
            If oleConn.State = ConnectionState.Closed Then
                oleConn.Open()
            End If

            'Executes the query
            Dim ris = oleCmd.ExecuteNonQuery()
            oleConn.Close()
            ' ris is an Integer, so comparing it with Nothing tests for zero: an insert that
            ' affects no rows returns False.
            If ris = Nothing Then
                Return False
            End If

            Return True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "1-Error")
            oleConn.Close()

        End Try

    End Function

    ''' <summary>
    ''' Same steps as InsertNewRecordParam for the five-column table, but it is declared without a
    ''' return type, so its result is an Object holding True or False; here the catch returns False
    ''' explicitly.
    ''' </summary>
    Public Function InsertNewRecordEvent(connString As String, tab As String, v1 As String, v2 As String, v3 As String, v4 As String, v5 As String)

        'Creates a connection to DB
        Dim oleConn = New OleDbConnection(connString)

        'Creates a command object
        Dim oleCmd = New OleDbCommand

        'Create a multiline string that states the query and wildcards when to put the parameters
        Dim sqlIsert = "INSERT INTO " + tab + " (Codice,Ident,Tempo,Eventi,NoteInst) VALUES(@v1,@v2,@v3,@v4,@v5)"
        oleCmd.Parameters.Clear()
        Try

            'Inizzializes the command object
            oleCmd.CommandText = sqlIsert
            oleCmd.CommandType = CommandType.Text

            'The values are injected into the parameter collection
            With oleCmd
                ' The order must match the VALUES placeholders, because OleDb binds by position.
                .Parameters.AddWithValue("@Codice", v1)
                .Parameters.AddWithValue("@Ident", v2)
                .Parameters.AddWithValue("@Tempo", v3)
                .Parameters.AddWithValue("@Eventi", v4)
                .Parameters.AddWithValue("@NoteInst", v5)
                .Connection = oleConn
            End With

            If oleConn.State = ConnectionState.Closed Then
                oleConn.Open()
            End If

            'Executes the query
            Dim ris = oleCmd.ExecuteNonQuery()
            oleConn.Close()
            If ris = Nothing Then
                Return False
            End If

            Return True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "1-Error")
            oleConn.Close()
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Overwrites all seven columns of the row with the given id. The id parameter is added last
    ''' because it fills the WHERE placeholder, which follows the seven SET placeholders; moving it
    ''' would shift every value into the wrong column. No matching row (zero affected) returns
    ''' False, and so does an exception.
    ''' </summary>
    Public Function UpdateRecordPar(connString As String, id As UInteger, tab As String, v1 As String, v2 As String, v3 As String, v4 As String, v5 As String, v6 As String, v7 As String) As Boolean

        'Creates a connection to DB
        Dim oleConn = New OleDbConnection(connString)

        'Creates a command object
        Dim oleCmd = New OleDbCommand

        'Create a multiline string that states the query and wildcards when to put the parameters
        Dim sqlIsert = "UPDATE " + tab + " SET Codice = @v1, Ident = @v2, Tipo = @v3, Tempo = @v4, Versione = @v5, Parametri = @v6, NoteInst = @v7 WHERE id = @id"
        oleCmd.Parameters.Clear()
        Try

            'Inizzializes the command object
            oleCmd.CommandText = sqlIsert
            oleCmd.CommandType = CommandType.Text

            'The values are injected into the parameter collection
            With oleCmd
                .Parameters.AddWithValue("@Codice", v1)
                .Parameters.AddWithValue("@Ident", v2)
                .Parameters.AddWithValue("@Tipo", v3)
                .Parameters.AddWithValue("@Tempo", v4)
                .Parameters.AddWithValue("@Versione", v5)
                .Parameters.AddWithValue("@Parametri", v6)
                .Parameters.AddWithValue("@NoteInst", v7)
                .Parameters.AddWithValue("@ID", id)

                .Connection = oleConn
            End With

            If oleConn.State = ConnectionState.Closed Then
                oleConn.Open()
            End If

            'Executes the query
            Dim ris = oleCmd.ExecuteNonQuery()
            oleConn.Close()
            If ris = Nothing Then
                Return False
            End If

            Return True


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "2-Error")
            oleConn.Close()

        End Try
    End Function

    Public Function UpdateColumn(connString As String, id As UInteger, tab As String, colname As String, colval As String) As Boolean

        'Creates a connection to DB
        Dim oleConn = New OleDbConnection(connString)

        'Creates a command object
        Dim oleCmd = New OleDbCommand

        'Create a multiline string that states the query and wildcards when to put the parameters
        Dim sqlIsert = "UPDATE " + tab + " SET " + colname + " = @colval WHERE id = @id"
        oleCmd.Parameters.Clear()
        Try

            'Inizzializes the command object
            oleCmd.CommandText = sqlIsert
            oleCmd.CommandType = CommandType.Text

            'The values are injected into the parameter collection
            With oleCmd
                .Parameters.AddWithValue(colname, colval)
                .Parameters.AddWithValue("@ID", id)
                .Connection = oleConn
            End With

            If oleConn.State = ConnectionState.Closed Then
                oleConn.Open()
            End If

            'Executes the query
            Dim ris = oleCmd.ExecuteNonQuery()
            oleConn.Close()
            If ris = Nothing Then
                Return False
            End If

            Return True


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "4-Error")

        End Try
    End Function

    ''' <summary>
    ''' Returns True only when ExecuteNonQuery reports at least one affected row; an exception shows
    ''' a message and returns False.
    ''' </summary>
    Public Function DeleteRecord(connString As String, id As String, tab As String) As Boolean

        'Creates a connection to DB
        Dim oleConn = New OleDbConnection(connString)

        'Creates a command object
        Dim oleCmd = New OleDbCommand

        'Create a multiline string that states the query and wildcards when to put the parameters
        Dim sqlIsert = "DELETE FROM " + tab + " WHERE YourID = id"
        oleCmd.Parameters.Clear()
        Try


            'Inizzializes the command object
            oleCmd.CommandText = sqlIsert
            oleCmd.CommandType = CommandType.Text

            'The values are injected into the parameter collection
            With oleCmd
                .Parameters.AddWithValue("@Ident", id)
                .Connection = oleConn
            End With

            If oleConn.State = ConnectionState.Closed Then
                oleConn.Open()
            End If

            'Executes the query
            Dim ris = oleCmd.ExecuteNonQuery()
            oleConn.Close()
            If ris = Nothing Then
                Return False
            End If

            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "5-Error")
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Shared: loads every row of the table into a BindingSource and returns Nothing after showing
    ''' a message when loading fails. The connection is opened before GetBindingSource, so Fill uses
    ''' it as is and leaves it open; the Close below is what releases it.
    ''' </summary>
    Public Shared Function GetRecords(connString As String, tab As String) As BindingSource

        Dim sql = "SELECT * FROM " + tab
        Dim oleConn = New OleDbConnection(connString)
        Dim oleCmd = New OleDbCommand
        Dim adapter As New OleDbDataAdapter


        oleCmd.Parameters.Clear()


        Try
            oleCmd.CommandText = sql
            oleCmd.CommandType = CommandType.Text

            oleCmd.Connection = oleConn

            If oleConn.State = ConnectionState.Closed Then
                oleConn.Open()
            End If

            Dim retval As Boolean = False
            Dim bs As BindingSource = GetBindingSource(oleCmd, retval)
            oleConn.Close()
            ' A failed load is turned into an exception so that it reaches the same catch and
            ' message as other errors.
            If bs IsNot Nothing And retval Then
                Return bs
            Else
                Throw New Exception("Nessun BindingSource")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "6-Errore nella ricerca record")
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Filtered counterpart of GetRecords with the same open, fill, close and Nothing-on-failure
    ''' flow, but as an instance method, and its message uses the exclamation icon.
    ''' </summary>
    Public Function GetRecordsByID(connString As String, tab As String, id As UInteger) As BindingSource

        Dim sql = "SELECT * FROM " + tab + " WHERE YourID = id"
        Dim oleConn = New OleDbConnection(connString)
        Dim oleCmd = New OleDbCommand
        Dim adapter As New OleDbDataAdapter


        oleCmd.Parameters.Clear()


        Try
            oleCmd.CommandText = sql
            oleCmd.CommandType = CommandType.Text

            With oleCmd
                .Parameters.AddWithValue("YourId", id)
                .Connection = oleConn
            End With

            If oleConn.State = ConnectionState.Closed Then
                oleConn.Open()
            End If

            Dim retval As Boolean = False
            Dim bs As BindingSource = GetBindingSource(oleCmd, retval)
            oleConn.Close()
            If bs IsNot Nothing And retval Then
                Return bs
            Else
                Throw New Exception("Nessun BindingSource")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "7-Errore nella ricerca record")
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Opens the connection once as a reachability test, then, if a grid is given, binds it to
    ''' every row of the table. GetRecords opens its own separate connection and handles its own
    ''' errors, so a failed table load leaves the grid's DataSource as Nothing while this still
    ''' returns True. Only failures inside this Try, such as Open, return False and show the
    ''' connection string.
    ''' </summary>
    Public Function ConnectMyDB(connString As String, tabname As String, ByRef mydgw As DataGridView) As Boolean
        Dim oleConn = New OleDbConnection(connString)
        Try

            If oleConn.State = ConnectionState.Closed Then
                oleConn.Open()
            End If

            ' With no grid, the call only tests that the database can be opened.
            If mydgw IsNot Nothing Then
                mydgw.DataSource = GetRecords(connString, tabname)

            End If


            oleConn.Close()

            Return True

        Catch ex As Exception
            MsgBox("8-Connessione impossibile! " + vbCrLf + connString)
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Looks up rows where the column named by ncol equals id and copies each matching row's ID
    ''' column into myID. With several matches myID ends with the last row read; with none, myID is
    ''' left unchanged and the result is False. Return Nothing in the catch yields False, because
    ''' the function returns Boolean.
    ''' </summary>
    Public Function CheckReadRecord(connString As String, id As String, tab As String, ByRef myID As UInteger, ncol As String) As Boolean
        Dim sql = "SELECT * FROM " + tab + " WHERE " + ncol + " = @id"
        Dim oleConn = New OleDbConnection(connString)
        Dim oleCmd = New OleDbCommand
        Dim oleReader As OleDbDataReader
        Dim found As Boolean

        Try
            oleCmd.Parameters.Clear()
            oleCmd.CommandText = sql
            oleCmd.CommandType = CommandType.Text

            With oleCmd
                ' The parameter name does not matter; the value fills the single @id placeholder
                ' by position.
                .Parameters.AddWithValue("@ncol", id)
                .Connection = oleConn
            End With

            If oleConn.State = ConnectionState.Closed Then
                oleConn.Open()
            End If

            oleReader = oleCmd.ExecuteReader()

            found = False
            While oleReader.Read()
                myID = oleReader("ID")
                found = True
            End While

            oleReader.Close()

            oleConn.Close()

            Return found

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "9-Errore nella ricerca record!")
            ' oleReader is a local reference with no initializer, so it is still Nothing here when
            ' the error came before ExecuteReader returned.
            If oleReader IsNot Nothing Then oleReader.Close()
            oleConn.Close()
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Reads the Parametri text of the row whose Ident equals id into strPara. With several matches
    ''' the last row wins; with none, strPara is unchanged and False is returned. A DBNull Parametri
    ''' makes GetString throw, which ends in the catch and returns False.
    ''' </summary>
    Public Function GetSingleRecordPar(connString As String, id As String, tab As String, ByRef strPara As String) As Boolean
        Dim sql = "SELECT * FROM " + tab + " WHERE Ident = @id"
        Dim oleConn = New OleDbConnection(connString)
        Dim oleCmd = New OleDbCommand
        Dim oleReader As OleDbDataReader
        Dim found As Boolean

        Try
            oleCmd.Parameters.Clear()
            oleCmd.CommandText = sql
            oleCmd.CommandType = CommandType.Text

            With oleCmd
                .Parameters.AddWithValue("@Ident", id)
                .Connection = oleConn
            End With

            If oleConn.State = ConnectionState.Closed Then
                oleConn.Open()
            End If

            oleReader = oleCmd.ExecuteReader()

            found = False
            While oleReader.Read()
                ' The column position is looked up by name on every row, although it is the same
                ' for each row.
                Dim Columnid = oleReader.GetOrdinal("Parametri")
                strPara = oleReader.GetString(Columnid)
                found = True
            End While

            oleReader.Close()

            oleConn.Close()

            Return found

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "10-Errore nella lettura del record!")
            Return Nothing

        End Try
    End Function

    ''' <summary>
    ''' Same as GetSingleRecordPar, but it matches on ID and reads the Eventi column.
    ''' </summary>
    Public Function GetSingleRecordArea(connString As String, id As String, tab As String, ByRef strPara As String) As Boolean
        Dim sql = "SELECT * FROM " + tab + " WHERE ID = @id"
        Dim oleConn = New OleDbConnection(connString)
        Dim oleCmd = New OleDbCommand
        Dim oleReader As OleDbDataReader
        Dim found As Boolean

        Try
            oleCmd.Parameters.Clear()
            oleCmd.CommandText = sql
            oleCmd.CommandType = CommandType.Text

            With oleCmd
                .Parameters.AddWithValue("@ID", id)
                .Connection = oleConn
            End With

            If oleConn.State = ConnectionState.Closed Then
                oleConn.Open()
            End If

            oleReader = oleCmd.ExecuteReader()

            found = False
            While oleReader.Read()
                Dim Columnid = oleReader.GetOrdinal("Eventi")
                strPara = oleReader.GetString(Columnid)
                found = True
            End While

            oleReader.Close()
            oleConn.Close()
            Return found
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "11-Errore nella lettura del record!")
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Builds the full path of a database file. Under a debugger the folder comes from the project
    ''' tree: a startup path of C:\Proj\bin\Debug becomes C:\Proj, and a dbname of name.mdb then
    ''' gives C:\Proj\Files\DBUsed\name.mdb. Otherwise the file is looked for in a fixed folder
    ''' under the user's Documents.
    ''' </summary>
    Private Function PathMyGprs(dbname As String) As String
        Dim mypath As String

        If Debugger.IsAttached Then
            mypath = Application.StartupPath
            ' At most one of these three replacements matches a given build folder; the others
            ' leave the path unchanged.
            mypath = mypath.Replace("\bin\Debug", "")
            mypath = mypath.Replace("\bin\Release", "")
            mypath = mypath.Replace("\bin\Factory", "")

            mypath = System.IO.Path.Combine(mypath, "Files\DBUsed")

        Else
            mypath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments)
            mypath = System.IO.Path.Combine(mypath, "TorvaDor\RALRINIA-4G\DBUsed")
        End If

        mypath = System.IO.Path.Combine(mypath, dbname)
        Return mypath
    End Function

    ''' <summary>
    ''' Returns a connection string for the Jet 4.0 OLE DB provider, pointing at the file located by
    ''' PathMyGprs; that provider exists only for 32-bit processes.
    ''' </summary>
    Public Function CreateConnOledb(dbname As String) As String
        Dim mypath As String = PathMyGprs(dbname)
        Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & mypath & ";"
    End Function

    ''' <summary>
    ''' Counts the rows with the given Ident. For example, three rows sharing one Ident return 3.
    ''' Errors are not caught, so open and query errors reach the caller.
    ''' </summary>
    Public Function CheckMultiRecord(connString As String, id As UInt64, tab As String) As UInteger


        Dim sql = "SELECT * FROM " + tab + " WHERE Ident = @id"
        Dim oleConn = New OleDbConnection(connString)
        Dim oleCmd = New OleDbCommand
        Dim oleReader As OleDbDataReader

        oleCmd.Parameters.Clear()
        oleCmd.CommandText = sql
        oleCmd.CommandType = CommandType.Text

        With oleCmd
            .Parameters.AddWithValue("@Ident", id)
            .Connection = oleConn
        End With

        ' Finally closes the reader and the connection both when the count completes and when an
        ' exception propagates; oleReader is still Nothing if ExecuteReader failed.
        Try
            If oleConn.State = ConnectionState.Closed Then
                oleConn.Open()
            End If

            oleReader = oleCmd.ExecuteReader()

            Dim count As Integer = 0
            While oleReader.Read()
                count += 1
            End While
            ' Returning inside Try still runs Finally first; the Integer count is converted to the
            ' UInteger return type.
            Return count
        Finally
            If oleReader IsNot Nothing Then oleReader.Close()
            oleConn.Close()
        End Try

    End Function

End Class
