Partial Class formBase
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents TimerStart As System.Windows.Forms.Timer
    Friend WithEvents pnlApnIp As System.Windows.Forms.Panel
    Friend WithEvents txtLocalPort2 As System.Windows.Forms.TextBox
    Friend WithEvents txtRemPort2 As System.Windows.Forms.TextBox
    Friend WithEvents txtIpServer2 As System.Windows.Forms.TextBox
    Friend WithEvents txtIpServer1 As System.Windows.Forms.TextBox
    Friend WithEvents txtLocalPort1 As System.Windows.Forms.TextBox
    Friend WithEvents txtRemPort1 As System.Windows.Forms.TextBox
    Friend WithEvents chkPriority As System.Windows.Forms.CheckBox
    Friend WithEvents lblPortRem_1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents gbxMode As System.Windows.Forms.GroupBox
    Friend WithEvents txtRetryIp As System.Windows.Forms.TextBox
    Friend WithEvents txtWaitGprsConnect As System.Windows.Forms.TextBox
    Friend WithEvents txtNoGprsData As System.Windows.Forms.TextBox
    Friend WithEvents txtMaxGprsData As System.Windows.Forms.TextBox
    Friend WithEvents lblRetry As System.Windows.Forms.Label
    Friend WithEvents lblMaxExchange As System.Windows.Forms.Label
    Friend WithEvents lblDurata As System.Windows.Forms.Label
    Friend WithEvents btnInDefault As System.Windows.Forms.CheckBox
    Friend WithEvents lblTimeMaxWait As System.Windows.Forms.Label
    Friend WithEvents txtApn As System.Windows.Forms.TextBox
    Friend WithEvents txtPin As System.Windows.Forms.TextBox
    Friend WithEvents lblAPN As System.Windows.Forms.Label
    Friend WithEvents lblPin As System.Windows.Forms.Label
    Friend WithEvents chkModem As System.Windows.Forms.CheckBox
    Friend WithEvents chkStopTx As System.Windows.Forms.CheckBox
    Friend WithEvents chkTest As System.Windows.Forms.CheckBox
    Friend WithEvents chkTxLowBattSens As System.Windows.Forms.CheckBox
    Friend WithEvents chkTxExclude As System.Windows.Forms.CheckBox
    Friend WithEvents chkTxFault As System.Windows.Forms.CheckBox
    Friend WithEvents gbxTimeCycle As System.Windows.Forms.GroupBox
    Friend WithEvents lblConsecutive As System.Windows.Forms.Label
    Friend WithEvents txtNumNoLife As System.Windows.Forms.TextBox
    Friend WithEvents lblCheckSurvive As System.Windows.Forms.Label
    Friend WithEvents txtWirLife As System.Windows.Forms.TextBox
    Friend WithEvents lblBefore As System.Windows.Forms.Label
    Friend WithEvents txtAlarmExclude As System.Windows.Forms.TextBox
    Friend WithEvents lblMaxCycle As System.Windows.Forms.Label
    Friend WithEvents txtMaxCycle As System.Windows.Forms.TextBox
    Friend WithEvents lblTimePause As System.Windows.Forms.Label
    Friend WithEvents txtPause As System.Windows.Forms.TextBox
    Friend WithEvents lblTimeAlarm As System.Windows.Forms.Label
    Friend WithEvents txtCycle As System.Windows.Forms.TextBox
    Friend WithEvents lblTimeOutput As System.Windows.Forms.Label
    Friend WithEvents txtTimeOut As System.Windows.Forms.TextBox
    Friend WithEvents lblTimeInput As System.Windows.Forms.Label
    Friend WithEvents txtTimeIn As System.Windows.Forms.TextBox
    Friend WithEvents pnlAree As System.Windows.Forms.Panel
    Friend WithEvents pnl32Out As System.Windows.Forms.Panel
    Friend WithEvents btnSynoptic As System.Windows.Forms.Button
    Friend WithEvents btnWireless As System.Windows.Forms.Button
    Friend WithEvents pnlUser As System.Windows.Forms.Panel
    Friend WithEvents pnlSMS As System.Windows.Forms.Panel
    Friend WithEvents rbID3X As System.Windows.Forms.RadioButton
    Friend WithEvents rbID3 As System.Windows.Forms.RadioButton
    Friend WithEvents txtGprsKeepAlive As System.Windows.Forms.TextBox
    Friend WithEvents lblKeep As System.Windows.Forms.Label

    Friend WithEvents chkGprsAlwaysOn As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox

    Friend WithEvents chkCentrale As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    Friend WithEvents pnlOut As System.Windows.Forms.Panel
    Friend WithEvents lblRifPanel As System.Windows.Forms.Label
    Friend WithEvents btnWeb_Color As System.Windows.Forms.Button
End Class
