''' <summary>
''' APN documentation, opened by formBase's InfoAPN menu item: Dialog2's window with its own text.
''' </summary>
Public Class Dialog4
    Inherits Dialog2

    Public Sub New()
        Me.Label1.Text = "APN: punto di accesso del modulo GPRS." & vbCrLf & "Testo di max. 40 caratteri, scritto nella periferica con la scrittura dei parametri e riletto con la lettura dei parametri." & vbCrLf & "Username e Password del modulo GPRS seguono la stessa regola."
        Me.Name = "Dialog4"
        Me.Text = "DOCUMENTAZIONE SU APN"
    End Sub

End Class
