''' <summary>
''' Note on the APN and SIM settings, opened by formBase.btnInfoApn: Dialog2's window with its own text.
''' </summary>
Public Class Dialog3
    Inherits Dialog2

    Public Sub New()
        Me.Label1.Size = New System.Drawing.Size(460, 140)
        Me.Label1.Text = "APN: punto di accesso del modulo GPRS, max. 40 caratteri." & vbCrLf & "Username e Password del modulo GPRS: max. 40 caratteri ciascuno." & vbCrLf & vbCrLf & "PIN: impostare i 4 numeri del PIN della SIM e riscriverli per conferma (Conferma PIN). Con il PIN vuoto, la scrittura dei parametri cancella il PIN." & vbCrLf & vbCrLf & "Modulo 4G/LTE: USARE SIM PREDISPOSTE PER 4G/LTE."
        Me.ClientSize = New System.Drawing.Size(484, 200)
        Me.Name = "Dialog3"
        Me.Text = "APN E SIM"
    End Sub

End Class
