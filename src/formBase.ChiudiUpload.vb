Partial Public Class formBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chiude il caricamento del FW,
    ''' ferma il timer e la barra di avanzamento
    ''' </summary>
    Private Sub ChiudiUpload(ByVal indx As Byte)

        ' The caller's indx is prefixed to the warning text, so each abort point shows its own
        ' number.
        WrWarn(indx.ToString & "- Problemi di UPLOAD" & vbCrLf & " Chiudere il panello di Upload" & vbCrLf & "Eseguire un RESET della periferica e riprovare")

        ' The label is set through SetThreadSafeProperty because this close may run outside the UI
        ' thread.
        SetThreadSafeProperty(Me.lblWarnUpLoad,
               Function() Me.lblWarnUpLoad.Text,
                  "PROCEDURA DI UPLOAD INTERROTTA!CHIUDERE IL PANNELLO DI UPLOAD, ESEGUIRE UN RESET E RIPROVARE")
        'disabilita il timer attivo
        RemoveHandler TimerTOUpLoad.Elapsed, AddressOf TimerTOUpLoad_Elapsed

        CloseUpLoadFW()
        caseStatusIO = clsEnum.stateIDLE
        OnOffProgressBar(False, 1)

    End Sub

End Class
