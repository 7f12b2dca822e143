' Lets the user pick a serial port, bit rate and handshake, then reports the choice through the
' UserInterfacePortSettings event rather than opening the port itself. DisplayComPorts must run
' first: it fills the port list and either loads the saved settings (port closed) or locks the
' controls and shows the live port (port open). It also records the starting port name and list
' indices, which ParameterChanged later compares against the current selection. OK raises the
' event with openCom True, and Close raises it with openCom False.
Imports System.IO.Ports

Public Class formPortSetting
  ''' <summary>
  ''' The changed flag is computed by ParameterChanged, and typeCom is passed through unchanged from
  ''' the property.
  ''' </summary>
  Public Event UserInterfacePortSettings(ByVal selectedPort As String,
                                         ByVal selectedBitRate As Integer,
                                         ByVal selectedHandshake As Handshake,
                                         ByVal openStartUp As Boolean,
                                         ByVal changed As Boolean, ByVal openCom As Boolean,
                                         ByVal typeCom As Integer)
  ''' <summary>
  ''' Declared with upper bound 10, so the array holds eleven rates at indices 0 to 10.
  ''' </summary>
  Dim bitRates(10) As Integer
  Dim myP As clsComPort
  Private oldBitRateIndex As Integer
  Private oldHandshakeIndex As Integer
  Private oldPortName As String
  Private currentPortOpen As String = ""
  Private _typeCom As Integer
  Public Property typeCom As Integer
    Get
      Return _typeCom
    End Get
    Set(value As Integer)
      _typeCom = value
    End Set
  End Property

  Public Sub New()
    InitializeComponent()
    InitializePortSettings()
  End Sub

  Private Sub InitializePortSettings()
    'Add values to baud rate array
    bitRates(0) = 300
    bitRates(1) = 600
    bitRates(2) = 1200
    bitRates(3) = 2400
    bitRates(4) = 9600
    bitRates(5) = 14400
    bitRates(6) = 19200
    bitRates(7) = 38400
    bitRates(8) = 57600
    bitRates(9) = 115200
    bitRates(10) = 128000
    'Add baud rates to combobox
    cmbBitRate.DataSource = bitRates
    ' Picks the default rate by value: 19200 sits at index 6 of bitRates.
    cmbBitRate.SelectedItem = 19200
    'Set the baud rate dropdown as a ddl
    cmbBitRate.DropDownStyle = ComboBoxStyle.DropDownList
    cmbHandshaking.Items.Add(Handshake.None)
    cmbHandshaking.Items.Add(Handshake.XOnXOff)
    cmbHandshaking.Items.Add(Handshake.RequestToSend)
    cmbHandshaking.Items.Add(Handshake.RequestToSendXOnXOff)
    cmbHandshaking.SelectedItem = Handshake.None
    cmbHandshaking.DropDownStyle = ComboBoxStyle.DropDownList
    cmbPort.DropDownStyle = ComboBoxStyle.DropDownList
  End Sub

  Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
    btnRefresh.Enabled = False
    myP = New clsComPort
    myP.FindComPorts()
    ' Clearing DataSource first makes the combo rebind to the new list instead of keeping the old
    ' binding.
    cmbPort.DataSource = Nothing
    cmbPort.DataSource = myP.myComList
    btnRefresh.Enabled = True
  End Sub

  Public Sub DisplayComPorts(ByVal myPort As clsComPort, ByVal sUp As Boolean)
    myPort.FindComPorts()
    cmbPort.DataSource = Nothing
    cmbPort.DataSource = myPort.myComList
    ' The closed branch loads the saved settings into the controls and records them as the
    ' baseline for ParameterChanged.
    If Not myPort.SelectedPort.IsOpen Then
      'COM non Aperta
      'FORM BOTTONI APERTO
      cmbPort.SelectedItem = myPort.SavedPortName
      oldPortName = myPort.SavedPortName
      cmbBitRate.SelectedItem = myPort.SavedBitRate
      ' The index, not the value, is stored because ParameterChanged compares SelectedIndex
      ' against it.
      oldBitRateIndex = cmbBitRate.Items.IndexOf(cmbBitRate.SelectedItem)
      cmbHandshaking.SelectedItem = myPort.SavedHandshake
      oldHandshakeIndex = cmbHandshaking.Items.IndexOf(cmbHandshaking.SelectedItem)
      'display the general port settings
      chkOpenComPortOnStartup.Checked = sUp
      lblPortName.Text = myPort.SavedPortName.ToString
      lblBitRate.Text = myPort.SavedBitRate.ToString
      lblPortStatus.Text = "NON ESISTE"
      ' The status stays NON ESISTE unless the saved name appears in the freshly found list.
      For Each c As String In myPort.myComList
        If c = myPort.SavedPortName.ToString Then
          lblPortStatus.Text = "CHIUSA"
        End If
      Next
      lblStartUp.Text = "Sì"
      If Not sUp Then lblStartUp.Text = "No"
      btnOK.Enabled = True
      chkOpenComPortOnStartup.Enabled = True
      cmbBitRate.Enabled = True
      btnClose.Enabled = False
    Else
      'COM Aperta ,FORM BOTTONI CHIUSO
      If cmbPort.SelectedIndex > -1 Then cmbPort.SelectedIndex = 0
      cmbBitRate.SelectedIndex = 0
      cmbHandshaking.SelectedIndex = 0
      chkOpenComPortOnStartup.Checked = False
      'display the general port settings
      lblPortName.Text = myPort.SelectedPort.PortName.ToString
      lblBitRate.Text = myPort.SelectedPort.BaudRate.ToString
      lblPortStatus.Text = "APERTA"
      lblStartUp.Text = "Sì"
      If Not sUp Then lblStartUp.Text = "No"
      btnOK.Enabled = False
      chkOpenComPortOnStartup.Enabled = False
      cmbBitRate.Enabled = False
      btnClose.Enabled = True
    End If
    cmbPort.Refresh()
    cmbBitRate.Refresh()
    cmbHandshaking.Refresh()
  End Sub

  Private Function ParameterChanged() As Boolean
    ' Uses Or, not OrElse, so all three tests always run. The name test ignores case: a baseline
    ' of "com3" matches a selection of "COM3". Any differing index makes the result True.
    Return Not (oldBitRateIndex = cmbBitRate.SelectedIndex) Or
         Not (oldHandshakeIndex = cmbHandshaking.SelectedIndex) Or
         Not (String.Compare(oldPortName, cmbPort.SelectedItem, True) = 0)

  End Function

  Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
    Dim changed, openCom As Boolean
    changed = ParameterChanged()
    openCom = False
    ' With no port in the list, nothing is raised and OK does nothing.
    If cmbPort.SelectedIndex > -1 Then
      openCom = True
      RaiseEvent UserInterfacePortSettings(cmbPort.SelectedItem.ToString(),
                                                         cmbBitRate.SelectedItem,
                                                         DirectCast(cmbHandshaking.SelectedItem, Handshake),
                                                         chkOpenComPortOnStartup.Checked, changed, openCom, _typeCom)

    End If

  End Sub

  Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
    Dim changed, openCom As Boolean
    changed = ParameterChanged()
    openCom = False
    ' The name comes from lblPortName, which the open branch of DisplayComPorts set to the open
    ' port's name.
    RaiseEvent UserInterfacePortSettings(lblPortName.Text,
                                              cmbBitRate.SelectedItem,
                                              DirectCast(cmbHandshaking.SelectedItem, Handshake),
                                              chkOpenComPortOnStartup.Checked, changed, openCom, _typeCom)
    lblPortStatus.Text = "CHIUSA"
    btnOK.Enabled = True
    chkOpenComPortOnStartup.Enabled = True
    cmbBitRate.Enabled = True
    ' Reuses the refresh handler to rebuild the port list after the close request.
    btnRefresh_Click(sender, e)
  End Sub

  Private Sub PortSettingsDialog_Load(sender As Object, e As EventArgs) Handles Me.Load
    'Associates button to CANCELLED
    Me.AcceptButton = btnCancel
    btnOK.Focus()
    'imposta nella posizione di formBase
    Me.StartPosition = FormStartPosition.Manual
    Me.Location = New Point(formBase.Left + 800, formBase.Top)

  End Sub

End Class
