Partial Public Class formBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parametri fissi della batteria: Standard o New Micronet, i valori delle etichette
    ''' (Label67, Label78, Label108, Label109). Non invia nulla: si scrive con Write.
    ''' </summary>
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click, Button16.Click
        If sender Is Button16 Then
            txtBattScar.Text = "116"
            txtBattDead.Text = "112"
        Else
            txtBattScar.Text = "110"
            txtBattDead.Text = "104"
        End If
        txtDutyRicar.Text = "10"
        txtBattTest.Text = "120"
    End Sub

    ''' <summary>
    ''' Chiude il pannello iniziale. Come l'avvio da riga di comando rende usabili i comandi di
    ''' connessione e mostra le pagine del tipo scelto.
    ''' </summary>
    Private Sub btnOkView_Click(sender As Object, e As EventArgs) Handles btnOkView.Click
        pnlSERVER.Visible = False
        Panel14.Enabled = True
        Panel30.Enabled = True
        btnUsb_Gray.Enabled = True
        btnWeb_Gray.Enabled = True
        btnSync.Enabled = True : btnRead.Enabled = True
        Label143.Enabled = True : Label144.Enabled = True : Label145.Enabled = True
        btnExpand.Enabled = True : btnReduce.Enabled = True
        ' I comandi di connessione stanno in Panel30: finestra intera, come la riga di comando.
        If Not FullSize Then btnReduce_Click(btnExpand, e)
        SistemaTabDisplay(False)
    End Sub

    ''' <summary>
    ''' Scelta del tipo di periferica sul pannello iniziale.
    ''' </summary>
    Private Sub lbl2G_Click(sender As Object, e As EventArgs) Handles lbl2G.Click, lbl4G.Click
        SetTipo(sender Is lbl4G)
    End Sub

    ''' <summary>
    ''' Tipo 2G o 4G e quel che ne segue: tabella dei target StrId3, Mask2o4G, le pagine se già
    ''' mostrate (la pagina DEBUG resta se c'è) e la scelta evidenziata.
    ''' </summary>
    Private Sub SetTipo(ByVal is4G As Boolean)
        Tipo4G = is4G
        Tipo2G = Not is4G
        Dim tmOb As New clsMyTarget
        If is4G Then
            tmOb.InitProgStruct4G(0, StrId3)
        Else
            tmOb.InitProgStruct2G(0, StrId3)
        End If
        Mask2o4G()
        If TabControl1.Visible Then SistemaTabDisplay(TabControl1.TabPages.Contains(TabPage4))
        MostraTipo()
    End Sub

    ''' <summary>
    ''' Evidenzia il tipo scelto (lbl2G/lbl4G); in gbxMode l'immagine del tipo e l'avviso SIM 4G.
    ''' </summary>
    Private Sub MostraTipo()
        lbl2G.BackColor = If(Tipo2G, Color.SteelBlue, Color.Transparent)
        lbl2G.ForeColor = If(Tipo2G, Color.White, Color.MidnightBlue)
        lbl4G.BackColor = If(Tipo4G, Color.SteelBlue, Color.Transparent)
        lbl4G.ForeColor = If(Tipo4G, Color.White, Color.MidnightBlue)
        If Tipo4G Then pct4G.BringToFront() Else pct2G.BringToFront()
        Label4G.Visible = Tipo4G
    End Sub

    ''' <summary>
    ''' Da CaseVersioneRalrinia, quando la periferica letta è dell'altro tipo: lettura e scrittura
    ''' restano bloccate finché non si preme CAMBIA TIPO.
    ''' </summary>
    Private Sub RichiediCambioTipo()
        ChangeRequest = True
        SetThreadSafeProperty(btnCAMBIA, Function() btnCAMBIA.Visible, True)
    End Sub

    ''' <summary>
    ''' Passa al tipo trovato dalla lettura (i flag Tipo2G/Tipo4G li ha già girati
    ''' CaseVersioneRalrinia) e chiede una nuova lettura generale.
    ''' </summary>
    Private Sub btnCAMBIA_Click(sender As Object, e As EventArgs) Handles btnCAMBIA.Click
        SetTipo(Tipo4G)
        ChangeRequest = False
        readDone = False
        btnCAMBIA.Visible = False
        WrWarn("TIPO CAMBIATO" & vbCrLf & "EFFETTUARE UNA NUOVA LETTURA GENERALE")
    End Sub

    ''' <summary>
    ''' Un clic sulla riga di stato (rossa durante letture e scritture) la pulisce e le rende il
    ''' colore normale.
    ''' </summary>
    Private Sub lbl_Warning_Click(sender As Object, e As EventArgs) Handles lbl_Warning.Click
        lbl_Warning.BackColor = memocolor
        lbl_Warning.Text = ""
    End Sub

    ''' <summary>
    ''' Preset di debug come btnSetTranspGsm: target ARMk, elemento 0, una maschera d'area da 64
    ''' byte, che btnWrTarget riempie col valore di TextBox9.
    ''' </summary>
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        txtTarget.Text = "ARMk"
        txtix.Text = "0"
        txtnitem.Text = "1"
        txtlng.Text = "64"
        chkStringa.Checked = False
    End Sub

End Class
