''' <summary>
''' Codes of the device session read by formBase.IOMessage.vb (Imports RALRINIA.clsEnum).
''' </summary>
Public Class clsEnum

    ''' <summary>
    ''' Header byte 1 (chan) of the short frames built by clsMsg.CreaMsg.
    ''' </summary>
    Public Enum enHostType As Byte
        headGenericHost = 0
    End Enum

    ''' <summary>
    ''' Idle state of caseStatusIO (RestoreIoStatus sets 0).
    ''' </summary>
    Public Const stateIDLE As Integer = 0

    ' Area bit mask of the ARin/ARex payload and of the status reply (as MyParam.mkAreaA/B/C)
    Public Const areaA As Byte = 1
    Public Const areaB As Byte = 2
    Public Const areaC As Byte = 4

    ' Bits of the SRin/SRex payload; in the reply a cleared bit means enabled
    Public Const sirenINTeneable As Byte = 1
    Public Const sirenEXTeneable As Byte = 2
    Public Const relayINTeneable As Byte = 4

End Class
