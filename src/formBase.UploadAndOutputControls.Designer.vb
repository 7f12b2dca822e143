Partial Class formBase
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"

    Friend WithEvents btnStartUpLoad As System.Windows.Forms.Button
    Friend WithEvents btnSelectFIle As System.Windows.Forms.Button
    Friend WithEvents btnSendU As System.Windows.Forms.Button

    Friend WithEvents dgrEv As System.Windows.Forms.DataGridView
    Friend WithEvents btnListIP As Button
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents txtMaxTime As TextBox
    Friend WithEvents Label138 As Label
    Friend WithEvents Label139 As Label
    Friend WithEvents Label136 As Label
    Friend WithEvents txtTImeQueue As TextBox
    Friend WithEvents Label137 As Label
    Friend WithEvents Label135 As Label
    Friend WithEvents txtCountLoop As TextBox
    Friend WithEvents btnReset As Button
    Friend WithEvents Label142 As Label
    Friend WithEvents Label183 As Label
    Friend WithEvents Label185 As Label
    Friend WithEvents btnWriteOutput As Button
    Friend WithEvents cmbOutput As ComboBox
    Friend WithEvents lblURef As Label
    Friend WithEvents Label96 As Label
    Friend WithEvents Label95 As Label
    Friend WithEvents Label94 As Label
    Friend WithEvents Label97 As Label
    Friend WithEvents btnSetOutPari As Button
    Friend WithEvents Panel10 As Panel
    Friend WithEvents Panel14 As Panel
    Friend WithEvents Label145 As Label
    Friend WithEvents Label144 As Label
    Friend WithEvents Label143 As Label
    Friend WithEvents btnSollecito As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label149 As Label
    Friend WithEvents Label148 As Label
    Friend WithEvents Label150 As Label
    Friend WithEvents Label151 As Label
    Friend WithEvents Label152 As Label
    Friend WithEvents Panel16 As Panel
    Friend WithEvents Label154 As Label
    Friend WithEvents Label155 As Label
    Friend WithEvents btnSetOutDispari As Button
    Friend WithEvents btnPublicIp As Button
    Friend WithEvents txtPublicIp As TextBox
    Friend WithEvents pnlComandoAree As Panel
    Friend WithEvents btnGlobal As Button
    Friend WithEvents Panel4 As Panel
    Friend WithEvents lblACFilter As Label
    Friend WithEvents lblDebug As Label
    Friend WithEvents Button7 As Button
    Friend WithEvents rbT As RadioButton
    Friend WithEvents rbU As RadioButton
    Friend WithEvents Panel7 As Panel
    Friend WithEvents lblGPRS As Label
    Friend WithEvents lblLAN As Label
    Friend WithEvents lblSIGNAL As Label
    Friend WithEvents Label76 As Label
    Friend WithEvents chkDeregModem As CheckBox
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents Label163 As Label
    Friend WithEvents pnlLight As Panel
    Friend WithEvents gbx1 As GroupBox
    Friend WithEvents gbx3 As GroupBox
    Friend WithEvents gbx2 As GroupBox
    Friend WithEvents Panel8 As Panel
    Friend WithEvents gbx4 As GroupBox
    Friend WithEvents Label91 As Label
    Friend WithEvents Panel15 As Panel
    Friend WithEvents chkNoAudio4 As CheckBox
#End Region
End Class
