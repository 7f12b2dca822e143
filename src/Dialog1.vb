''' <summary>
''' Shows the device code and its Contact-ID account; the caller reads the account typed in
''' TextBox2 when the result is OK.
''' </summary>
Public Class Dialog1

    ' True (rbU) refuses the hex letters A-F, as txtAccountIOT does in formBase.
    Dim onlyDigits As Boolean = False

    Public Sub New(codice As String, account As String, flag As Boolean, flag2 As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        TextBox1.Text = codice
        TextBox2.Text = account
        onlyDigits = flag
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Ignore_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ignore_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Ignore
        Me.Close()
    End Sub

    ''' <summary>
    ''' Backspace, digits and the hex letters pass; the letters only when onlyDigits is False.
    ''' </summary>
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = ControlChars.Back OrElse Char.IsDigit(e.KeyChar) Then Exit Sub
        If "abcdefABCDEF".IndexOf(e.KeyChar) >= 0 AndAlso Not onlyDigits Then Exit Sub
        e.Handled = True
    End Sub

End Class
