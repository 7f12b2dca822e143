Imports RALRINIA

''' <summary>The local archive (MyGprs.mdb, IdTable.mdb) through clsOleDB as formBase calls it.</summary>
Public Class DatabaseTests
    Implements IDisposable

    ' New database files made by the start script; paths written as the program writes them.
    Private ReadOnly dir As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly conn As String

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test and calls Dispose after it, so every
    ''' test starts from fresh database files made by mkdb.sh and leaves none of them behind.
    ''' </summary>
    Public Sub New()
        Dim root As String = AppDomain.CurrentDomain.BaseDirectory
        ' Climbs from the test binaries' folder to the first ancestor that holds
        ' stubs/OleDb/mkdb.sh. The trailing "/" is trimmed first so that GetDirectoryName returns
        ' the parent: "/r/tests/bin/" becomes "/r/tests/bin" and then "/r/tests".
        While Not IO.File.Exists(IO.Path.Combine(root, "stubs/OleDb/mkdb.sh"))
            root = IO.Path.GetDirectoryName(root.TrimEnd("/"c))
        End While
        ' Each path is wrapped in double quotes so that a space keeps it as one argument to sh.
        ' WaitForExit holds the constructor until the files exist.
        Dim psi As New ProcessStartInfo("sh", """" & IO.Path.Combine(root, "stubs/OleDb/mkdb.sh") & """ """ & dir & """") With {.UseShellExecute = False}
        Process.Start(psi).WaitForExit()
        conn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dir & "\MyGPRS.mdb;"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.Directory.Delete(dir, True)
    End Sub

    ''' <summary>
    ''' Reads a whole table through clsOleDB.GetRecords; the CType fails unless its DataSource is a
    ''' DataTable.
    ''' </summary>
    Private Function Table(tab As String) As DataTable
        Return CType(clsOleDB.GetRecords(conn, tab).DataSource, DataTable)
    End Function

    <Fact>
    Public Sub SaveParamInsertsNewIdentAndUpdatesSameIdent()
        Dim db As New clsOleDB, id As UInteger
        ' tsmSalva_Click: update the row of the Ident if there is one, else insert
        For Each xml As String In {"<a/>", "<b/>"}
            ' The first pass finds no row for Ident 4711 and inserts C1 with <a/>. The second pass
            ' finds that row and updates it to C2 with <b/>, so exactly one row holding the second
            ' values must remain.
            If db.CheckReadRecord(conn, "4711", "TabParam", id, "Ident") Then
                Assert.True(db.UpdateRecordPar(conn, id, "TabParam", "C2", "4711", "0", "02/01/2025", "4G", xml, ""))
            Else
                Assert.True(db.InsertNewRecordParam(conn, "TabParam", "C1", "4711", "0", "01/01/2025", "4G", xml, ""))
            End If
        Next
        Dim t As DataTable = Table("TabParam")
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal({"C2", "4711", "02/01/2025", "<b/>"}, {t.Rows(0)("Codice"), t.Rows(0)("Ident"), t.Rows(0)("Tempo"), t.Rows(0)("Parametri")})
    End Sub

    <Fact>
    Public Sub SaveEventsAddsARowEachTime()
        Dim db As New clsOleDB
        ' Unlike TabParam, two saves with the same Codice and Ident give two rows, and they are
        ' read back in the order they were inserted.
        Assert.True(db.InsertNewRecordEvent(conn, "TabEventi", "C1", "4711", "t1", "<e1/>", ""))
        Assert.True(db.InsertNewRecordEvent(conn, "TabEventi", "C1", "4711", "t2", "<e2/>", ""))
        Dim t As DataTable = Table("TabEventi")
        Assert.Equal({"<e1/>", "<e2/>"}, {t.Rows(0)("Eventi"), t.Rows(1)("Eventi")})
    End Sub

    <Fact>
    Public Sub IdTableQueryOrdersCodesByCInt()
        ' formBase.ReadIdTable's connection and query, late bound: here the OleDb names are the program's (stubs/OleDb)
        Dim asm = GetType(clsOleDB).Assembly
        Dim cn As Object = Activator.CreateInstance(asm.GetType("System.Data.OleDb.OleDbConnection"), "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dir & "\IdTable.mdb;Persist Security Info=False; Mode=Read|Write")
        cn.Open()
        ' The '99' row proves the numeric sort. As text, "100" would come before "99", but
        ' CInt(Code) puts 99 first and then the 100 row that the script made.
        Dim cmd As Object = Activator.CreateInstance(asm.GetType("System.Data.OleDb.OleDbCommand"), "INSERT INTO CodiceIDP VALUES ('99', 'x')", cn)
        cmd.ExecuteNonQuery()
        cmd = Activator.CreateInstance(asm.GetType("System.Data.OleDb.OleDbCommand"), "select Code,Descrizione FROM CodiceIDP  ORDER BY CInt(Code) ASC", cn)
        Dim re As Object = cmd.ExecuteReader()
        re.Read()
        Assert.Equal("99", re.Item("Code"))
        re.Read()
        Assert.Equal({"100", "Emergenza medica"}, {re.Item("Code"), re.Item("Descrizione")})
        re.Close()
        cn.Close()
    End Sub
End Class
