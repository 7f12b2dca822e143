' Loads the CodiceIDP.txt text file into TextBox1 when the form opens, and loads it again each
' time the button is pressed. The file path is chosen once, at load time. Under a debugger it
' points at the project's Files\Database folder. Otherwise it points at a fixed subfolder of the
' user's Documents folder.
Imports System.IO

Public Class formCODICI
    Dim mypath As String = ""
    Dim tabName As String = "CodiceIDP.txt"

    Private Sub formCODICI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Manual placement is required for the Location set on the next line to take effect.
        Me.StartPosition = FormStartPosition.Manual
        Me.Location = New Point(formBase.Left + 20, formBase.Top + 120)
        If System.Diagnostics.Debugger.IsAttached Then
            mypath = Application.StartupPath
            ' This removes the build output folder, for example C:\proj\bin\Debug becomes C:\proj,
            ' then C:\proj\Files\Database\CodiceIDP.txt.
            mypath = mypath.Replace("\bin\Debug", "")
            mypath = mypath.Replace("\bin\Release", "")
            mypath = mypath.Replace("\bin\Factory", "")
            mypath = Path.Combine(mypath, "Files\Database")
        Else
            mypath = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            mypath = Path.Combine(mypath, "TorvaDor\RALRINIA-IOT\Database")

        End If
        mypath = Path.Combine(mypath, tabName)
        Call readID()
    End Sub
    Private Sub readID()
        ' The button is disabled during the read and re-enabled after the Try block, whether the
        ' read succeeds or fails.
        btnReadCode.Enabled = False
        lbl_Warning.Text = ""
        Try
            ' The box is cleared first, so it stays empty if the file cannot be read.
            TextBox1.Text = ""
            Dim objReader As System.IO.StreamReader = System.IO.File.OpenText(mypath)
            TextBox1.Text = objReader.ReadToEnd
            objReader.Close()
            lbl_Warning.Text = "Lettura file codici eseguita"
        Catch ex As Exception
            lbl_Warning.Text = "PROBLEMI IN LETTURA DEL FILE ""CodiceIDP.text"""
        End Try
        btnReadCode.Enabled = True
    End Sub

    Private Sub btnReadCode_Click(sender As Object, e As EventArgs) Handles btnReadCode.Click
        Call readID()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub
End Class
