''' <summary>
''' Codes, grid texts and helpers shared by formBase and formService.
''' </summary>
Public Module modRalriniaCommon

    ''' <summary>
    ''' Build switch of formService (PERSEO mode): True shows the Ulisse layout.
    ''' </summary>
    Public PerBellalin As Boolean = False

    ''' <summary>
    ''' caseStatusIO values that DataFromLocal routes by name (formBase.DataFromLocal.vb).
    ''' </summary>
    Public Enum evIO As Integer
        ComWaitNothing = 0              ' idle, spontanee
        ComStartRemoteConnect = 2       ' ack of the first sync
        ComUpLoadFirmware = 37          ' firmware upload
        ComGetDateTime = 107            ' AT+CNETSCAN answer
        ComAbortUpLoadFirmware = 112    ' AT command answer
        ComPutSystemParamDefault = 113  ' IoT test answer
    End Enum

    ''' <summary>
    ''' Key-switch codes of MyParam.InputFunction: ARMoff = KeyToggle (2), ARMon = KeyStatic (3).
    ''' </summary>
    Public Enum enumFunTypeIN As Integer
        ARMoff = 2
        ARMon = 3
    End Enum

    ' Codes of MyParam.InputMode / InputFunction (as MyParam.Disabled, Classic, Hour24, KeyToggle, KeyStatic, Panic)
    Public Const InputModeNONE As Integer = 0
    Public Const InputFunctNONE As Integer = 0
    Public Const InputFunct24 As Integer = 1
    Public Const InputFunctKEYA As Integer = 2
    Public Const InputFunctKEYB As Integer = 3
    Public Const InputFuncPANI As Integer = 4

    ''' <summary>
    ''' Default text of the test parameters (phones, IP, APN, ports).
    ''' </summary>
    Public Class GlobalParam
        Public Const DEFAULTSTRING As String = ""
    End Class

    ''' <summary>
    ''' Input modes, codes 0 to 4: the texts are the items of the dgw1 column "Operatività".
    ''' </summary>
    Public Structure inmod
        Shared md0 As String = "DISABILITATO"
        Shared md1 As String = "Normalmente CHIUSO"
        Shared md2 As String = "Normalmente APERTO"
        Shared md3 As String = "Bilanciato"
        Shared md4 As String = "Switch"
    End Structure

    ''' <summary>
    ''' Input functions, codes 0 to 4: the texts are the items of the dgw1 column "Impiego".
    ''' </summary>
    Public Structure infn
        Shared fn0 As String = "CONDIZIONATO"
        Shared fn1 As String = "24 ORE"
        Shared fn2 As String = "Inseritore Toggle"
        Shared fn3 As String = "Inseritore Statico"
        Shared fn4 As String = "Panico"
    End Structure

    ''' <summary>
    ''' Output modes, codes 0 to 4 (MyParam.mkOutDisabled .. mkOutImpCLosed); dgwOut adds them
    ''' as items at run time.
    ''' </summary>
    Public Structure outmod
        Shared md0 As String = "DISABILITATA"
        Shared md1 As String = "Bistabile Normalmente Chiusa"
        Shared md2 As String = "Bistabile Normalmente Aperta"
        Shared md3 As String = "Impulsiva Normalmente Aperta"
        Shared md4 As String = "Impulsiva Normalmente Chiusa"
    End Structure

    ''' <summary>
    ''' The zero-terminated text at the start of valori, one character per byte (all of valori
    ''' when there is no 0).
    ''' </summary>
    Public Function ConvertArrayToString(ByVal valori As Byte()) As String
        Dim sb As New System.Text.StringBuilder()
        For Each b As Byte In valori
            If b = 0 Then Exit For
            sb.Append(ChrW(b))
        Next
        Return sb.ToString()
    End Function

End Module
