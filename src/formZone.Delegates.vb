' Declares the delegate signatures formZone uses: callbacks that set checkbox states or read combo
' box indexes and text box text, plus parameterless event handlers and ones taking a MyParam
' ByRef.
Partial Public Class formZone
    Inherits Form

    Public Delegate Sub SetCbCheck(ByVal ix As Integer, ByVal myval As Boolean)
    Public Delegate Sub dChkChk(ByVal myControl As CheckBox, ByVal action As Boolean)
    Public Delegate Function dRdIxCb(ByVal myobj As ComboBox) As Integer
    Public Delegate Function dRdTxtProp(ByVal txtobj As TextBox) As String

    Public Delegate Sub evReloadEventHandler()
    Public Delegate Sub evStartLearningEventHandler()
    Public Delegate Sub evZoneParamEventHandler(ByRef myPar As MyParam)
    Public Delegate Sub setMyIndex(ByVal ix As Integer)

End Class
