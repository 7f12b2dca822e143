' Turns device status codes into the colours, tooltips and flag labels of the main form's
' diagnostic panel, and checks a reported device version against the selected 2G/4G type. Each
' Display method first paints its labels in the normal state and then overrides them when the
' incoming flags report an alarm, so one call reflects only the latest code. DisplayBatt,
' DisplayAC and DisplayDiag also append text to the shared dynamicStatusString, so the order in
' which they are called fixes the order of that text. Panic handling shares SosClicked and the
' TimerBlink handler with SosRegular, and most control updates go through SetThreadSafeProperty.
Imports System.Threading.Thread
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Management
Imports System.Text.RegularExpressions.Regex
Imports System.Text.Encoding
Partial Public Class formBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any nonzero mkflags is a panic: the SOS labels take the colour held in active, and the blink
    ''' timer starts at 250 ms only when chkCentrale is checked. Zero restores the normal look only
    ''' when SosClicked is True; otherwise the labels stay as they were.
    ''' </summary>
    Private Sub DisplayPanic(ByVal mkflags As Integer)
        SetThreadSafeProperty(lblSOS, Function() lblSOS.Enabled, True)
        If mkflags <> 0 Then 'Tests if SOS is active
            SetThreadSafeProperty(lblSOS, Function() lblSOS.BackColor, ColorTranslator.FromHtml(active))
            fWrToolTip(lblSOS, ToolTip1, "SOS! - PANICO!")
            SetThreadSafeProperty(lblS, Function() lblS.BackColor, ColorTranslator.FromHtml(active))
            SetThreadSafeProperty(lblSOSY, Function() lblBatt.Visible, True)
            If chkCentrale.Checked Then 'Tests if Central Function is selectd,only in this case start the Blinking Timer 
                ' Cleared on each new panic, so a later zero code leaves the panic display in
                ' place until SosClicked becomes True again.
                SosClicked = False
                TimerBlink.Interval = 250
                TimerBlink.Enabled = True
                ' Removing before adding keeps a single TimerBlink_Elapsed subscription even when
                ' panic codes arrive repeatedly; RemoveHandler on a handler that is not attached
                ' does nothing.
                RemoveHandler TimerBlink.Elapsed, AddressOf TimerBlink_Elapsed 'Add Events to timer routine 12/01/2024
                AddHandler TimerBlink.Elapsed, AddressOf TimerBlink_Elapsed
            End If
        Else
            If SosClicked Then 'Previous event was Panic So Display PANIC and Acknowledge it
                SosClicked = False
                fWrToolTip(lblSOS, ToolTip1, "Assenza Panico")
                SetThreadSafeProperty(lblSOS, Function() lblSOS.BackColor, ColorTranslator.FromHtml("#9ACD32"))
                SetThreadSafeProperty(lblS, Function() lblS.BackColor, ColorTranslator.FromHtml("#9ACD32"))
                SetThreadSafeProperty(lblSOSY, Function() lblBatt.Visible, False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resets the SOS labels whatever SosClicked holds, and detaches the blink handler;
    ''' TimerBlink.Enabled is not changed here.
    ''' </summary>
    Private Sub SosRegular()
        SosClicked = False
        fWrToolTip(lblSOS, ToolTip1, "Assenza Panico")
        SetThreadSafeProperty(lblSOS, Function() lblSOS.BackColor, ColorTranslator.FromHtml("#9ACD32"))
        SetThreadSafeProperty(lblS, Function() lblS.BackColor, ColorTranslator.FromHtml("#9ACD32"))
        RemoveHandler TimerBlink.Elapsed, AddressOf TimerBlink_Elapsed
    End Sub
    ''' <summary>
    ''' Paints the tamper labels as normal, then switches them to the active colour and alarm
    ''' tooltip when mkFlags is nonzero; unlike DisplayBatt it adds nothing to dynamicStatusString.
    ''' </summary>
    Private Sub DisplayTamper(ByVal mkFlags As Integer)
        SetThreadSafeProperty(lblTamper, Function() lblTamper.BackColor, ColorTranslator.FromHtml("#9ACD32"))
        SetThreadSafeProperty(lblTamper, Function() lblTamper.Enabled, True)
        fWrToolTip(lblTamper, ToolTip1, "Tamper Regolare")
        SetThreadSafeProperty(lblTp, Function() lblTp.BackColor, ColorTranslator.FromHtml("#9ACD32"))
        SetThreadSafeProperty(lblTp, Function() lblTp.Enabled, True)
        SetThreadSafeProperty(lblTMPA, Function() lblBatt.Visible, False)
        If mkFlags <> 0 Then
            SetThreadSafeProperty(lblTamper, Function() lblTamper.BackColor, ColorTranslator.FromHtml(active))
            fWrToolTip(lblTamper, ToolTip1, "MANOMISSIONE APPARATO!")
            SetThreadSafeProperty(lblTp, Function() lblTp.BackColor, ColorTranslator.FromHtml(active))
            SetThreadSafeProperty(lblTMPA, Function() lblBatt.Visible, True)
        End If
    End Sub
    Private Sub DisplayBatt(ByVal mkFlags As Integer)
        SetThreadSafeProperty(lblBatt, Function() lblBatt.BackColor, ColorTranslator.FromHtml("#9ACD32"))
        SetThreadSafeProperty(lblBatt, Function() lblBatt.Enabled, True)
        fWrToolTip(lblBatt, ToolTip1, "Batteria regolare")
        SetThreadSafeProperty(lblBC, Function() lblBC.BackColor, ColorTranslator.FromHtml("#9ACD32"))
        SetThreadSafeProperty(lblBC, Function() lblBC.Enabled, True)
        SetThreadSafeProperty(lblBattN, Function() lblBatt.Visible, False)
        ' One letter per call: a nonzero code appends "A" and zero appends "R".
        If mkFlags <> 0 Then
            dynamicStatusString = dynamicStatusString & "A"
            SetThreadSafeProperty(lblBatt, Function() lblBatt.BackColor, ColorTranslator.FromHtml(active))
            fWrToolTip(lblBatt, ToolTip1, "BATTERIA SCARICA!")
            SetThreadSafeProperty(lblBC, Function() lblBC.BackColor, ColorTranslator.FromHtml(active))
            SetThreadSafeProperty(lblBattN, Function() lblBatt.Visible, True)
        Else
            dynamicStatusString = dynamicStatusString & "R"
        End If
    End Sub
    ''' <summary>
    ''' Only the codes 0 to 3 are handled: 1 is mains missing ("A"), 2 is mains present ("R"), and 0
    ''' and 3 are disappearance and appearance filtering ("a" and "r"), shown in #FFD700. Any other
    ''' value keeps the reset state and appends nothing.
    ''' </summary>
    Private Sub DisplayAC(ByVal mkFlags As Integer)
        SetThreadSafeProperty(lblAC, Function() lblAC.BackColor, ColorTranslator.FromHtml("#9ACD32"))
        SetThreadSafeProperty(lblAC, Function() lblAC.Enabled, True)
        SetThreadSafeProperty(lblACFilter, Function() lblACFilter.BackColor, ColorTranslator.FromHtml("#9ACD32"))
        SetThreadSafeProperty(lblACFilter, Function() lblAC.Enabled, True)
        fWrToolTip(lblAC, ToolTip1, "Rete regolare")
        fWrToolTip(lblACFilter, ToolTip1, "Nessun Filtraggio in corso")
        lbl220.BackColor = ColorTranslator.FromHtml(notavailable)
        lbl220F.BackColor = ColorTranslator.FromHtml(notavailable)
        SetThreadSafeProperty(lbl220N, Function() lbl220N.Visible, False)
        SetThreadSafeProperty(lbl220FY, Function() lblBatt.Visible, False)
        ' For example, DisplayBatt with a nonzero code followed by DisplayAC(0) leaves
        ' dynamicStatusString ending in "Aa".
        If mkFlags = 1 Then '220 assente
            dynamicStatusString = dynamicStatusString & "A"
            SetThreadSafeProperty(lblAC, Function() lblAC.BackColor, ColorTranslator.FromHtml(active))
            fWrToolTip(lblAC, ToolTip1, "MANCA RETE!")
            SetThreadSafeProperty(lbl220, Function() lbl220.BackColor, ColorTranslator.FromHtml(active))
            SetThreadSafeProperty(lbl220, Function() lbl220.Enabled, True)
            SetThreadSafeProperty(lbl220N, Function() lbl220N.Visible, True)
        ElseIf mkFlags = 2 Then '220 OK
            dynamicStatusString = dynamicStatusString & "R"
            SetThreadSafeProperty(lblAC, Function() lblAC.BackColor, ColorTranslator.FromHtml("#9ACD32"))
            fWrToolTip(lblAC, ToolTip1, "RETE OK!")
            SetThreadSafeProperty(lbl220, Function() lbl220.BackColor, ColorTranslator.FromHtml("#9ACD32"))
            SetThreadSafeProperty(lbl220F, Function() lbl220F.Enabled, True)
        ElseIf mkFlags = 0 Then 'Filtro Scomparsa
            dynamicStatusString = dynamicStatusString & "a"
            SetThreadSafeProperty(lblACFilter, Function() lblACFilter.BackColor, ColorTranslator.FromHtml("#FFD700"))
            fWrToolTip(lblACFilter, ToolTip1, "Filtraggio Scomparsa in corso! ")
            SetThreadSafeProperty(lbl220F, Function() lbl220F.BackColor, ColorTranslator.FromHtml("#FFD700"))
            ' vbCr & vbLf split the label text into three lines.
            SetThreadSafeProperty(lbl220FY, Function() lbl220FY.Text, "FILTRAGGIO" & vbCr & vbLf & "SCOMPARSA" & vbCr & vbLf & "IN CORSO")
            SetThreadSafeProperty(lbl220FY, Function() lbl220FY.Visible, True)
        ElseIf mkFlags = 3 Then 'Filtro Comparsa
            dynamicStatusString = dynamicStatusString & "r"
            SetThreadSafeProperty(lblACFilter, Function() lblACFilter.BackColor, ColorTranslator.FromHtml("#FFD700"))
            fWrToolTip(lblACFilter, ToolTip1, "Filtraggio Comparsa in corso! ")
            SetThreadSafeProperty(lbl220FY, Function() lbl220FY.Text, "FILTRAGGIO" & vbCr & vbLf & "COMPARSA" & vbCr & vbLf & "IN CORSO")
            SetThreadSafeProperty(lbl220F, Function() lbl220F.BackColor, ColorTranslator.FromHtml("#FFD700"))
            SetThreadSafeProperty(lbl220FY, Function() lbl220FY.Visible, True)
        End If
    End Sub
    ''' <summary>
    ''' mkFlags is a bit mask: &amp;H1 is LAN link down, &amp;H2 is modem deregistered, &amp;H4 is
    ''' jammer. Each bit is tested on its own, so several alarms can show at once. Every call
    ''' appends three tokens; for mkFlags = 5 it appends " LAN:A GSM:R JAM:A".
    ''' </summary>
    Private Sub DisplayDiag(ByVal mkFlags As Integer)
        SetThreadSafeProperty(lblLAN, Function() lblLAN.BackColor, ColorTranslator.FromHtml("#9ACD32"))
        SetThreadSafeProperty(lblLAN, Function() lblLAN.Enabled, True)
        SetThreadSafeProperty(lblGPRS, Function() lblGPRS.BackColor, ColorTranslator.FromHtml("#9ACD32"))
        SetThreadSafeProperty(lblGPRS, Function() lblGPRS.Enabled, True)
        SetThreadSafeProperty(lblSIGNAL, Function() lblSIGNAL.BackColor, ColorTranslator.FromHtml("#9ACD32"))
        SetThreadSafeProperty(lblSIGNAL, Function() lblSIGNAL.Enabled, True)
        SetThreadSafeProperty(lblL, Function() lblL.BackColor, ColorTranslator.FromHtml("#9ACD32"))
        SetThreadSafeProperty(lblL, Function() lblL.Enabled, True)
        SetThreadSafeProperty(lblJ, Function() lblJ.BackColor, ColorTranslator.FromHtml("#9ACD32"))
        SetThreadSafeProperty(lblLANN, Function() lblLANN.Visible, False)
        SetThreadSafeProperty(lblJMMY, Function() lblJMMY.Visible, False)
        SetThreadSafeProperty(lblC0, Function() lblC0.BackColor, ColorTranslator.FromHtml("#9ACD32"))
        SetThreadSafeProperty(lblC0, Function() lblC0.Enabled, True)
        SetThreadSafeProperty(lblMODD, Function() lblMODD.Visible, False)
        fWrToolTip(lblLAN, ToolTip1, "Stato regolare")
        fWrToolTip(lblGPRS, ToolTip1, "Modem registrato")
        fWrToolTip(lblSIGNAL, ToolTip1, "Jammer assente")
        If (mkFlags And &H1) > 0 Then
            dynamicStatusString = dynamicStatusString & " LAN:A"
            SetThreadSafeProperty(lblLAN, Function() lblLAN.BackColor, ColorTranslator.FromHtml(active))
            fWrToolTip(lblLAN, ToolTip1, "LINK DOWN!")
            SetThreadSafeProperty(lblL, Function() lblL.BackColor, ColorTranslator.FromHtml(active))
            SetThreadSafeProperty(lblLANN, Function() lblLANN.Visible, True)
        Else
            dynamicStatusString = dynamicStatusString & " LAN:R"
        End If
        ' When both &H2 and &H4 are set, setCampo receives 99 here and then 0 in the jammer
        ' branch, so 0 is the last value passed.
        If (mkFlags And &H2) > 0 Then
            dynamicStatusString = dynamicStatusString & " GSM:A"
            SetThreadSafeProperty(lblGPRS, Function() lblGPRS.BackColor, ColorTranslator.FromHtml(active))
            fWrToolTip(lblGPRS, ToolTip1, "MODEM DEREGISTRATO!!")
            SetThreadSafeProperty(lblMODD, Function() lblMODD.Visible, True)
            setCampo(99)
        Else
            dynamicStatusString = dynamicStatusString & " GSM:R"
        End If
        ' The jammer branch also marks lblC0 and lblMODD and sets lblCampo to "Campo ?", so it
        ' overrides part of what the modem branch shows.
        If (mkFlags And &H4) > 0 Then
            dynamicStatusString = dynamicStatusString & " JAM:A"
            SetThreadSafeProperty(lblSIGNAL, Function() lblSIGNAL.BackColor, ColorTranslator.FromHtml(active))
            fWrToolTip(lblSIGNAL, ToolTip1, "JAMMER DETECT!")
            SetThreadSafeProperty(lblJ, Function() lblJ.BackColor, ColorTranslator.FromHtml(active))
            SetThreadSafeProperty(lblJ, Function() lblJ.Enabled, True)
            SetThreadSafeProperty(lblJMMY, Function() lblJMMY.Visible, True)
            SetThreadSafeProperty(lblC0, Function() lblC0.BackColor, ColorTranslator.FromHtml(active))
            SetThreadSafeProperty(lblMODD, Function() lblMODD.Visible, True)
            SetThreadSafeProperty(lblCampo, Function() lblCampo.Text, "Campo ?")
            setCampo(0)
        Else
            dynamicStatusString = dynamicStatusString & " JAM:R"
        End If
    End Sub
    ''' <summary>
    ''' Returns the result of CaseParamTarget unless a 2G/4G mismatch is found, in which case it
    ''' returns True after switching the selection. A version containing "5U" is treated as 4G, and
    ''' any other nonempty version as 2G.
    ''' </summary>
    Private Function CaseVersioneRalrinia(ByRef myPar As MyParam, ByVal mgOffs As Integer) As Boolean
        Dim easyDevice As Boolean = True
        ' Cleared first so a value left by an earlier call cannot drive the type check; if it is
        ' still empty after CaseParamTarget, the check is skipped.
        ParDOWN.Versione = ""
        ' The selection is captured before CaseParamTarget runs, so the comparison uses the type
        ' in force on entry.
        Dim itIsA4G As Boolean = Tipo4G
        Dim itIsA2G As Boolean = Tipo2G
        easyDevice = CaseParamTarget(myPar, mgOffs)
        ' tmOb is used only when the type is switched, to reinitialise the programming structure
        ' for the new type from StrId3.
        Dim tmOb As New clsMyTarget
        If ParDOWN.Versione <> "" Then 'Targa Corretta SONO un Aene2
            ' InStr returns 0 when "5U" is absent. Example: Versione "AB5U1" with Tipo2G True
            ' shows the warning, sets Tipo4G, reinitialises the 4G structure and calls
            ' RichiediCambioTipo.
            If InStr(1, ParDOWN.Versione, "5U") <> 0 Then '4G-LTE
                If itIsA2G Then
                    WrWarn("PERIFERICA RALRINIA 4G-LTE!!" & vbCrLf & "CAMBIARE SELEZIONE da 2G-GPRS a 4G-LTE")
                    Tipo2G = False
                    Tipo4G = True
                    tmOb.InitProgStruct4G(0, StrId3)
                    RichiediCambioTipo()
                    easyDevice = True
                End If
                ' Runs for every 4G version, whether or not the type was switched, hiding the
                ' central checkbox and showing pict4G.
                If CentraleDiAllarme Then 'Means The Form was ordered as a central device. In main form this checkBox is checked=True and Enabled= False
                    SetThreadSafeProperty(chkCentrale, Function() chkCentrale.Checked, False)
                    SetThreadSafeProperty(chkCentrale, Function() chkCentrale.Enabled, False)
                    SetThreadSafeProperty(chkCentrale, Function() chkCentrale.Visible, False)
                    SetThreadSafeProperty(pict4G, Function() pict4G.Visible, True)
                End If
                'is 4G
            ElseIf itIsA4G Then
                WrWarn("PERIFERICA RALRINIA 2G-GPRS!!" & vbCrLf & "CAMBIARE SELEZIONE da 4G-LTE a 2G-GPRS")
                Tipo2G = True
                Tipo4G = False
                tmOb.InitProgStruct2G(0, StrId3)
                RichiediCambioTipo()
                easyDevice = True
            End If
        End If
        Return easyDevice
    End Function
End Class
