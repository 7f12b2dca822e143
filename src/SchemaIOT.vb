''' <summary>
''' On load, starts a timer whose first tick focuses TextBox2 and then stops the timer.
''' </summary>
Public Class SchemaIOT
    Private Sub SchemaIOT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        TextBox2.Focus()
        Timer1.Enabled = False
    End Sub
End Class
