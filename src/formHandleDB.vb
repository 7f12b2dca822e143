''' <summary>
''' Shows one database table in a grid and, in the two read modes, lets the user pick a row whose
''' stored data goes out through an event. The constructor keeps the database name, table name and
''' mode. Load binds the grid and hides the data columns. The button or a double-click calls
''' PickRecord, which reads the current row, raises evParamAvailable for ReadParam and
''' evEventAvailable otherwise, and then closes the form.
''' </summary>
Public Class formHandleDB

    Public Event evParamAvailable(ByRef data As String, IDdb As String, COD As String, TIM As String)
    Public Event evEventAvailable(ByRef data As String, IDdb As String, COD As String, TIM As String)

    Private ReadOnly dbName As String
    Private ReadOnly tabName As String
    Private ReadOnly info As myGlobal.myDB

    Public Sub New(dbName As String, tabName As String, info As myGlobal.myDB)
        InitializeComponent()
        Me.dbName = dbName
        Me.tabName = tabName
        Me.info = info
    End Sub

    ' Read modes pick a record; save modes only show the table with the record just saved.
    Private Sub formHandleDB_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim toolClsOleDB As New clsOleDB
        Select Case info
            Case myGlobal.myDB.ReadParam : Text = "ARCHIVIO PARAMETRI - Scegliere il record da caricare"
            Case myGlobal.myDB.ReadEvent : Text = "ARCHIVIO EVENTI - Scegliere il record da caricare"
            Case myGlobal.myDB.SaveParam : Text = "ARCHIVIO PARAMETRI - Parametri salvati"
            Case myGlobal.myDB.SaveEvent : Text = "ARCHIVIO EVENTI - Eventi salvati"
        End Select
        ' Only the read modes show the button, and PickRecord checks the same flag, so in save
        ' modes neither a click nor a double-click picks a record.
        btnCarica.Visible = (info = myGlobal.myDB.ReadParam Or info = myGlobal.myDB.ReadEvent)
        toolClsOleDB.ConnectMyDB(toolClsOleDB.CreateConnOledb(dbName), tabName, dgwDB)
        ' The XML column is too long for the grid
        For Each col As String In {"Parametri", "Eventi"}
            ' Contains lets a table that has only one of the two columns load without error.
            If dgwDB.Columns.Contains(col) Then dgwDB.Columns(col).Visible = False
        Next
    End Sub

    Private Sub btnCarica_Click(sender As Object, e As EventArgs) Handles btnCarica.Click
        PickRecord()
    End Sub

    Private Sub dgwDB_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgwDB.CellDoubleClick
        ' RowIndex is -1 on the header row, so a double-click there picks nothing.
        If e.RowIndex >= 0 Then PickRecord()
    End Sub

    ' Hands the stored XML, Ident, Codice and Tempo of the current row to formBase, then closes.
    Private Sub PickRecord()
        If Not btnCarica.Visible OrElse dgwDB.CurrentRow Is Nothing Then Exit Sub
        Dim row As DataRowView = CType(dgwDB.CurrentRow.DataBoundItem, DataRowView)
        ' Columns are read by name, so the table must have Ident, Codice and Tempo.
        Dim ident As String = row("Ident").ToString
        Dim cod As String = row("Codice").ToString
        Dim tim As String = row("Tempo").ToString
        Dim data As String
        ' Any other mode that reaches this point is ReadEvent, because the check above stops the
        ' save modes.
        If info = myGlobal.myDB.ReadParam Then
            data = row("Parametri").ToString
            RaiseEvent evParamAvailable(data, ident, cod, tim)
        Else
            data = row("Eventi").ToString
            RaiseEvent evEventAvailable(data, ident, cod, tim)
        End If
        Close()
    End Sub
End Class
