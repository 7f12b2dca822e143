Partial Public Class formBase
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formBase))
        Me.btnSendTime.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendTime.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnSendTime.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSendTime.Location = New System.Drawing.Point(732, 5)
        Me.btnSendTime.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSendTime.Name = "btnSendTime"
        Me.btnSendTime.Size = New System.Drawing.Size(45, 42)
        Me.btnSendTime.TabIndex = 570
        Me.btnSendTime.TabStop = False
        Me.btnSendTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnSendTime, "Aggiorna e Leggi Data e Ora della Periferica")
        Me.btnSendTime.UseVisualStyleBackColor = False
        '
        'txtTimeMute
        '
        Me.txtTimeMute.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimeMute.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtTimeMute.Location = New System.Drawing.Point(196, 146)
        Me.txtTimeMute.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTimeMute.MaxLength = 5
        Me.txtTimeMute.Name = "txtTimeMute"
        Me.txtTimeMute.Size = New System.Drawing.Size(44, 21)
        Me.txtTimeMute.TabIndex = 546
        Me.txtTimeMute.Text = "3"
        Me.txtTimeMute.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTimeMute, "Tempo Silenzio: 0..65000 minuti")
        '
        'txtApn
        '
        Me.txtApn.BackColor = System.Drawing.Color.White
        Me.txtApn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtApn.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtApn.Location = New System.Drawing.Point(157, 36)
        Me.txtApn.Margin = New System.Windows.Forms.Padding(4)
        Me.txtApn.MaxLength = 41
        Me.txtApn.Name = "txtApn"
        Me.txtApn.Size = New System.Drawing.Size(247, 22)
        Me.txtApn.TabIndex = 113
        Me.txtApn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtApn, "Max. 40 caratteri")
        '
        'txtPin
        '
        Me.txtPin.BackColor = System.Drawing.Color.White
        Me.txtPin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPin.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtPin.HideSelection = False
        Me.txtPin.Location = New System.Drawing.Point(157, nLabelZone)
        Me.txtPin.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPin.MaxLength = 5
        Me.txtPin.Name = "txtPin"
        Me.txtPin.PasswordChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.txtPin.Size = New System.Drawing.Size(54, 22)
        Me.txtPin.TabIndex = 111
        Me.txtPin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtPin, "Impostare i 4 numeri del pin")
        Me.txtPin.WordWrap = False
        '
        'txtRetryIp
        '
        Me.txtRetryIp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRetryIp.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtRetryIp.Location = New System.Drawing.Point(329, 12)
        Me.txtRetryIp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRetryIp.MaxLength = 2
        Me.txtRetryIp.Name = "txtRetryIp"
        Me.txtRetryIp.Size = New System.Drawing.Size(69, 22)
        Me.txtRetryIp.TabIndex = 67
        Me.txtRetryIp.Text = "2"
        Me.txtRetryIp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtRetryIp, "1..6")
        '
        'txtWaitGprsConnect
        '
        Me.txtWaitGprsConnect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWaitGprsConnect.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtWaitGprsConnect.Location = New System.Drawing.Point(329, 35)
        Me.txtWaitGprsConnect.Margin = New System.Windows.Forms.Padding(4)
        Me.txtWaitGprsConnect.MaxLength = 4
        Me.txtWaitGprsConnect.Name = "txtWaitGprsConnect"
        Me.txtWaitGprsConnect.Size = New System.Drawing.Size(69, 22)
        Me.txtWaitGprsConnect.TabIndex = 60
        Me.txtWaitGprsConnect.Text = "22"
        Me.txtWaitGprsConnect.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtWaitGprsConnect, "15...60 sec")
        '
        'txtNoGprsData
        '
        Me.txtNoGprsData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoGprsData.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtNoGprsData.Location = New System.Drawing.Point(329, 58)
        Me.txtNoGprsData.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNoGprsData.MaxLength = 6
        Me.txtNoGprsData.Name = "txtNoGprsData"
        Me.txtNoGprsData.Size = New System.Drawing.Size(69, 22)
        Me.txtNoGprsData.TabIndex = 62
        Me.txtNoGprsData.Text = "180"
        Me.txtNoGprsData.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtNoGprsData, "40 .. 32000")
        '
        'txtMaxGprsData
        '
        Me.txtMaxGprsData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxGprsData.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtMaxGprsData.Location = New System.Drawing.Point(335, 268)
        Me.txtMaxGprsData.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMaxGprsData.MaxLength = 6
        Me.txtMaxGprsData.Name = "txtMaxGprsData"
        Me.txtMaxGprsData.Size = New System.Drawing.Size(69, 22)
        Me.txtMaxGprsData.TabIndex = nLabelZone
        Me.txtMaxGprsData.Text = "24"
        Me.txtMaxGprsData.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtMaxGprsData, "40 .. 32000")
        '
        'txtLocalPort2
        '
        Me.txtLocalPort2.BackColor = System.Drawing.Color.White
        Me.txtLocalPort2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocalPort2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtLocalPort2.Location = New System.Drawing.Point(612, 54)
        Me.txtLocalPort2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLocalPort2.MaxLength = 6
        Me.txtLocalPort2.Name = "txtLocalPort2"
        Me.txtLocalPort2.Size = New System.Drawing.Size(96, 24)
        Me.txtLocalPort2.TabIndex = 118
        Me.txtLocalPort2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtLocalPort2, "1...65535")
        '
        'txtRemPort2
        '
        Me.txtRemPort2.BackColor = System.Drawing.Color.White
        Me.txtRemPort2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemPort2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtRemPort2.Location = New System.Drawing.Point(477, 54)
        Me.txtRemPort2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRemPort2.MaxLength = 6
        Me.txtRemPort2.Name = "txtRemPort2"
        Me.txtRemPort2.Size = New System.Drawing.Size(98, 24)
        Me.txtRemPort2.TabIndex = 117
        Me.txtRemPort2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtRemPort2, "1...65535")
        '
        'txtIpServer2
        '
        Me.txtIpServer2.BackColor = System.Drawing.Color.White
        Me.txtIpServer2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIpServer2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtIpServer2.Location = New System.Drawing.Point(89, 54)
        Me.txtIpServer2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIpServer2.MaxLength = 41
        Me.txtIpServer2.Name = "txtIpServer2"
        Me.txtIpServer2.Size = New System.Drawing.Size(344, 24)
        Me.txtIpServer2.TabIndex = 116
        Me.txtIpServer2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtIpServer2, "Max. 40 caratteri")
        '
        'txtIpServer1
        '
        Me.txtIpServer1.BackColor = System.Drawing.Color.White
        Me.txtIpServer1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIpServer1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtIpServer1.Location = New System.Drawing.Point(89, 28)
        Me.txtIpServer1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIpServer1.MaxLength = 41
        Me.txtIpServer1.Name = "txtIpServer1"
        Me.txtIpServer1.Size = New System.Drawing.Size(344, 24)
        Me.txtIpServer1.TabIndex = 108
        Me.txtIpServer1.Text = "receiver.example"
        Me.txtIpServer1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtIpServer1, "Max. 40 caratteri")
        '
        'txtLocalPort1
        '
        Me.txtLocalPort1.BackColor = System.Drawing.Color.White
        Me.txtLocalPort1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocalPort1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtLocalPort1.Location = New System.Drawing.Point(612, 28)
        Me.txtLocalPort1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLocalPort1.MaxLength = 6
        Me.txtLocalPort1.Name = "txtLocalPort1"
        Me.txtLocalPort1.Size = New System.Drawing.Size(96, 24)
        Me.txtLocalPort1.TabIndex = 110
        Me.txtLocalPort1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtLocalPort1, "1...65535")
        '
        'txtRemPort1
        '
        Me.txtRemPort1.BackColor = System.Drawing.Color.White
        Me.txtRemPort1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemPort1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtRemPort1.Location = New System.Drawing.Point(477, 28)
        Me.txtRemPort1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRemPort1.MaxLength = 6
        Me.txtRemPort1.Name = "txtRemPort1"
        Me.txtRemPort1.Size = New System.Drawing.Size(98, 24)
        Me.txtRemPort1.TabIndex = 109
        Me.txtRemPort1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtRemPort1, "1...65535")
        '
        'txtTimeOut
        '
        Me.txtTimeOut.BackColor = System.Drawing.Color.White
        Me.txtTimeOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimeOut.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtTimeOut.Location = New System.Drawing.Point(256, 42)
        Me.txtTimeOut.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTimeOut.MaxLength = 3
        Me.txtTimeOut.Name = "txtTimeOut"
        Me.txtTimeOut.Size = New System.Drawing.Size(82, 22)
        Me.txtTimeOut.TabIndex = 235
        Me.txtTimeOut.Text = "0"
        Me.txtTimeOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTimeOut, "0...180 secondi")
        '
        'txtTimeIn
        '
        Me.txtTimeIn.BackColor = System.Drawing.Color.White
        Me.txtTimeIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimeIn.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtTimeIn.Location = New System.Drawing.Point(256, 17)
        Me.txtTimeIn.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTimeIn.MaxLength = 3
        Me.txtTimeIn.Name = "txtTimeIn"
        Me.txtTimeIn.Size = New System.Drawing.Size(82, 22)
        Me.txtTimeIn.TabIndex = 233
        Me.txtTimeIn.Text = "0"
        Me.txtTimeIn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTimeIn, "0...180 secondi")
        '
        'txtGprsKeepAlive
        '
        Me.txtGprsKeepAlive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGprsKeepAlive.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtGprsKeepAlive.Location = New System.Drawing.Point(335, 132)
        Me.txtGprsKeepAlive.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGprsKeepAlive.MaxLength = 4
        Me.txtGprsKeepAlive.Name = "txtGprsKeepAlive"
        Me.txtGprsKeepAlive.Size = New System.Drawing.Size(70, 22)
        Me.txtGprsKeepAlive.TabIndex = 121
        Me.txtGprsKeepAlive.Text = "180"
        Me.txtGprsKeepAlive.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtGprsKeepAlive, "30 ... 900 secondi [da verificare]")
        '
        'txtPortDevice
        '
        Me.txtPortDevice.BackColor = System.Drawing.Color.White
        Me.txtPortDevice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPortDevice.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtPortDevice.Location = New System.Drawing.Point(74, 79)
        Me.txtPortDevice.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPortDevice.Name = "txtPortDevice"
        Me.txtPortDevice.Size = New System.Drawing.Size(84, 22)
        Me.txtPortDevice.TabIndex = 122
        Me.txtPortDevice.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtPortDevice, "Porta per IP Server.  1...65535")
        '
        'btnSocket
        '
        Me.btnSocket.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.btnSocket.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSocket.Enabled = False
        Me.btnSocket.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnSocket.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnSocket.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnSocket.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSocket.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSocket.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnSocket.Image = CType(resources.GetObject("btnSocket.Image"), System.Drawing.Image)
        Me.btnSocket.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSocket.Location = New System.Drawing.Point(6, 120)
        Me.btnSocket.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSocket.Name = "btnSocket"
        Me.btnSocket.Size = New System.Drawing.Size(128, 61)
        Me.btnSocket.TabIndex = 578
        Me.btnSocket.Text = "Start" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Server" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "TCP"
        Me.btnSocket.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.btnSocket, "Socket Server")
        Me.btnSocket.UseVisualStyleBackColor = False
        '
        'txtForReset
        '
        Me.txtForReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtForReset.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtForReset.Location = New System.Drawing.Point(246, 47)
        Me.txtForReset.Margin = New System.Windows.Forms.Padding(4)
        Me.txtForReset.MaxLength = 2
        Me.txtForReset.Name = "txtForReset"
        Me.txtForReset.Size = New System.Drawing.Size(66, 22)
        Me.txtForReset.TabIndex = 388
        Me.txtForReset.Text = "8"
        Me.txtForReset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtForReset, "0 .. 36 Ore")
        '
        'txtWaitToRetry
        '
        Me.txtWaitToRetry.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWaitToRetry.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtWaitToRetry.Location = New System.Drawing.Point(280, 14)
        Me.txtWaitToRetry.Margin = New System.Windows.Forms.Padding(4)
        Me.txtWaitToRetry.MaxLength = 2
        Me.txtWaitToRetry.Name = "txtWaitToRetry"
        Me.txtWaitToRetry.Size = New System.Drawing.Size(nLabelZone, 22)
        Me.txtWaitToRetry.TabIndex = 372
        Me.txtWaitToRetry.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtWaitToRetry, "Tempo tra 5 e 60 secondi")
        '
        'txtNumNoLife
        '
        Me.txtNumNoLife.BackColor = System.Drawing.Color.White
        Me.txtNumNoLife.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumNoLife.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtNumNoLife.Location = New System.Drawing.Point(696, 98)
        Me.txtNumNoLife.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNumNoLife.MaxLength = 2
        Me.txtNumNoLife.Name = "txtNumNoLife"
        Me.txtNumNoLife.Size = New System.Drawing.Size(82, 22)
        Me.txtNumNoLife.TabIndex = 251
        Me.txtNumNoLife.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtNumNoLife, "0 .. 20")
        '
        'txtWirLife
        '
        Me.txtWirLife.BackColor = System.Drawing.Color.White
        Me.txtWirLife.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWirLife.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtWirLife.Location = New System.Drawing.Point(696, 71)
        Me.txtWirLife.Margin = New System.Windows.Forms.Padding(4)
        Me.txtWirLife.MaxLength = 4
        Me.txtWirLife.Name = "txtWirLife"
        Me.txtWirLife.Size = New System.Drawing.Size(82, 22)
        Me.txtWirLife.TabIndex = 249
        Me.txtWirLife.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtWirLife, "0 ... 240 minuti")
        '
        'txtSopRing
        '
        Me.txtSopRing.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSopRing.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtSopRing.Location = New System.Drawing.Point(292, 368)
        Me.txtSopRing.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSopRing.Name = "txtSopRing"
        Me.txtSopRing.Size = New System.Drawing.Size(nLabelZone, 22)
        Me.txtSopRing.TabIndex = 805
        Me.txtSopRing.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSopRing, "0 ... 96 ore")
        '
        'txtFiltraRete
        '
        Me.txtFiltraRete.BackColor = System.Drawing.Color.White
        Me.txtFiltraRete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltraRete.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtFiltraRete.Location = New System.Drawing.Point(882, 7)
        Me.txtFiltraRete.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFiltraRete.MaxLength = 4
        Me.txtFiltraRete.Name = "txtFiltraRete"
        Me.txtFiltraRete.Size = New System.Drawing.Size(67, 22)
        Me.txtFiltraRete.TabIndex = 809
        Me.txtFiltraRete.Text = "10"
        Me.txtFiltraRete.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtFiltraRete, "0 .. 250 minuti")
        '
        'txtRetryGsm
        '
        Me.txtRetryGsm.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRetryGsm.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtRetryGsm.Location = New System.Drawing.Point(42, 628)
        Me.txtRetryGsm.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRetryGsm.MaxLength = 2
        Me.txtRetryGsm.Name = "txtRetryGsm"
        Me.txtRetryGsm.Size = New System.Drawing.Size(66, 22)
        Me.txtRetryGsm.TabIndex = 370
        Me.txtRetryGsm.Text = "2"
        Me.txtRetryGsm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtRetryGsm, "1  .. 10")
        '
        'txtSmsToServer
        '
        Me.txtSmsToServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSmsToServer.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtSmsToServer.Location = New System.Drawing.Point(475, 85)
        Me.txtSmsToServer.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSmsToServer.MaxLength = 2
        Me.txtSmsToServer.Name = "txtSmsToServer"
        Me.txtSmsToServer.Size = New System.Drawing.Size(75, 22)
        Me.txtSmsToServer.TabIndex = 68
        Me.txtSmsToServer.Text = "2"
        Me.txtSmsToServer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSmsToServer, "1 .. 20")
        '
        'txtWinSmsServer
        '
        Me.txtWinSmsServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWinSmsServer.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtWinSmsServer.Location = New System.Drawing.Point(475, 58)
        Me.txtWinSmsServer.Margin = New System.Windows.Forms.Padding(4)
        Me.txtWinSmsServer.MaxLength = 3
        Me.txtWinSmsServer.Name = "txtWinSmsServer"
        Me.txtWinSmsServer.Size = New System.Drawing.Size(75, 22)
        Me.txtWinSmsServer.TabIndex = 65
        Me.txtWinSmsServer.Text = "240"
        Me.txtWinSmsServer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtWinSmsServer, "60 .. 250 minuti")
        '
        'txtBattTest
        '
        Me.txtBattTest.Location = New System.Drawing.Point(604, 40)
        Me.txtBattTest.MaxLength = 4
        Me.txtBattTest.Name = "txtBattTest"
        Me.txtBattTest.Size = New System.Drawing.Size(39, 22)
        Me.txtBattTest.TabIndex = 822
        Me.txtBattTest.Text = "120"
        Me.ToolTip1.SetToolTip(Me.txtBattTest, "Tipico 120")
        '
        'txtLanKeepAlive
        '
        Me.txtLanKeepAlive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLanKeepAlive.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtLanKeepAlive.Location = New System.Drawing.Point(189, 153)
        Me.txtLanKeepAlive.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLanKeepAlive.MaxLength = 4
        Me.txtLanKeepAlive.Name = "txtLanKeepAlive"
        Me.txtLanKeepAlive.Size = New System.Drawing.Size(62, 22)
        Me.txtLanKeepAlive.TabIndex = 120
        Me.txtLanKeepAlive.Text = "30"
        Me.txtLanKeepAlive.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtLanKeepAlive, "20 .. 360 secondi")
        '
        'txtAlarmExclude
        '
        Me.txtAlarmExclude.BackColor = System.Drawing.Color.White
        Me.txtAlarmExclude.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlarmExclude.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtAlarmExclude.Location = New System.Drawing.Point(696, 44)
        Me.txtAlarmExclude.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAlarmExclude.MaxLength = 3
        Me.txtAlarmExclude.Name = "txtAlarmExclude"
        Me.txtAlarmExclude.Size = New System.Drawing.Size(82, 22)
        Me.txtAlarmExclude.TabIndex = 247
        Me.txtAlarmExclude.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtAlarmExclude, "0=mai;  1 .. 20 cicli")
        '
        'txtNumSwitch
        '
        Me.txtNumSwitch.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtNumSwitch.BackColor = System.Drawing.Color.White
        Me.txtNumSwitch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumSwitch.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtNumSwitch.Location = New System.Drawing.Point(143, nLabelMix)
        Me.txtNumSwitch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtNumSwitch.MaxLength = 4
        Me.txtNumSwitch.Name = "txtNumSwitch"
        Me.txtNumSwitch.Size = New System.Drawing.Size(67, 22)
        Me.txtNumSwitch.TabIndex = 806
        Me.txtNumSwitch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtNumSwitch, "1 .. 250")
        '
        'txtLevelBuzz
        '
        Me.txtLevelBuzz.BackColor = System.Drawing.Color.White
        Me.txtLevelBuzz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevelBuzz.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtLevelBuzz.Location = New System.Drawing.Point(68, nLabelMix)
        Me.txtLevelBuzz.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txtLevelBuzz.MaxLength = 2
        Me.txtLevelBuzz.Name = "txtLevelBuzz"
        Me.txtLevelBuzz.Size = New System.Drawing.Size(37, 22)
        Me.txtLevelBuzz.TabIndex = 809
        Me.txtLevelBuzz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtLevelBuzz, "Valore tra 0 e 8")
        '
        'txtLevelSir
        '
        Me.txtLevelSir.BackColor = System.Drawing.Color.White
        Me.txtLevelSir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevelSir.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtLevelSir.Location = New System.Drawing.Point(221, nLabelMix)
        Me.txtLevelSir.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txtLevelSir.MaxLength = 2
        Me.txtLevelSir.Name = "txtLevelSir"
        Me.txtLevelSir.Size = New System.Drawing.Size(37, 22)
        Me.txtLevelSir.TabIndex = 810
        Me.txtLevelSir.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtLevelSir, "Valore tra 0 e 8")
        '
        'txtRPTO
        '
        Me.txtRPTO.Enabled = False
        Me.txtRPTO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRPTO.Location = New System.Drawing.Point(135, 10)
        Me.txtRPTO.MaxLength = 5
        Me.txtRPTO.Name = "txtRPTO"
        Me.txtRPTO.Size = New System.Drawing.Size(48, 21)
        Me.txtRPTO.TabIndex = 817
        Me.txtRPTO.Text = "7000"
        Me.txtRPTO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtRPTO, "Tempo tra 5000 .. 8000 ms")
        '
        'txtBlockFileUp
        '
        Me.txtBlockFileUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBlockFileUp.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtBlockFileUp.Location = New System.Drawing.Point(654, 211)
        Me.txtBlockFileUp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBlockFileUp.MaxLength = 5
        Me.txtBlockFileUp.Name = "txtBlockFileUp"
        Me.txtBlockFileUp.Size = New System.Drawing.Size(81, 21)
        Me.txtBlockFileUp.TabIndex = 554
        Me.txtBlockFileUp.Text = "512"
        Me.txtBlockFileUp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtBlockFileUp, "240 ... 1000 Byte")
        '
        'txtTOUpLoad
        '
        Me.txtTOUpLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTOUpLoad.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtTOUpLoad.Location = New System.Drawing.Point(350, 267)
        Me.txtTOUpLoad.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTOUpLoad.MaxLength = 5
        Me.txtTOUpLoad.Name = "txtTOUpLoad"
        Me.txtTOUpLoad.Size = New System.Drawing.Size(83, 21)
        Me.txtTOUpLoad.TabIndex = 556
        Me.txtTOUpLoad.Text = "1000"
        Me.txtTOUpLoad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTOUpLoad, "2000 ... 8000 ms")
        '
        'btnReset
        '
        Me.btnReset.BackColor = System.Drawing.Color.Gainsboro
        Me.btnReset.FlatAppearance.BorderColor = System.Drawing.Color.MidnightBlue
        Me.btnReset.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnReset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnReset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset.ForeColor = System.Drawing.Color.Navy
        Me.btnReset.Image = CType(resources.GetObject("btnReset.Image"), System.Drawing.Image)
        Me.btnReset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReset.Location = New System.Drawing.Point(853, 2)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(118, 40)
        Me.btnReset.TabIndex = 806
        Me.btnReset.Text = "RIAVVIA E" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SGANCIA"
        Me.btnReset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnReset, "Fine programmazione - Chiusura COM - Riavvio Periferica")
        Me.btnReset.UseVisualStyleBackColor = False
        '
        'btnWriteOutput
        '
        Me.btnWriteOutput.BackColor = System.Drawing.Color.Transparent
        Me.btnWriteOutput.BackgroundImage = CType(resources.GetObject("btnWriteOutput.BackgroundImage"), System.Drawing.Image)
        Me.btnWriteOutput.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnWriteOutput.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnWriteOutput.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.btnWriteOutput.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnWriteOutput.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWriteOutput.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWriteOutput.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnWriteOutput.Location = New System.Drawing.Point(437, 66)
        Me.btnWriteOutput.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnWriteOutput.Name = "btnWriteOutput"
        Me.btnWriteOutput.Size = New System.Drawing.Size(46, 52)
        Me.btnWriteOutput.TabIndex = 539
        Me.btnWriteOutput.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnWriteOutput, "Esegui Attivazione")
        Me.btnWriteOutput.UseVisualStyleBackColor = False
        '
        'btnSollecito
        '
        Me.btnSollecito.BackColor = System.Drawing.Color.Gainsboro
        Me.btnSollecito.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnSollecito.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnSollecito.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnSollecito.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSollecito.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSollecito.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnSollecito.Image = CType(resources.GetObject("btnSollecito.Image"), System.Drawing.Image)
        Me.btnSollecito.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSollecito.Location = New System.Drawing.Point(7, 228)
        Me.btnSollecito.Name = "btnSollecito"
        Me.btnSollecito.Size = New System.Drawing.Size(140, 54)
        Me.btnSollecito.TabIndex = 807
        Me.btnSollecito.TabStop = False
        Me.btnSollecito.Text = "SERVICE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CON SMS"
        Me.btnSollecito.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnSollecito, "Prepara i testi per gli SMS di service")
        Me.btnSollecito.UseVisualStyleBackColor = False
        '
        'txtMaxCycle
        '
        Me.txtMaxCycle.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtMaxCycle.BackColor = System.Drawing.Color.White
        Me.txtMaxCycle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxCycle.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtMaxCycle.Location = New System.Drawing.Point(696, 18)
        Me.txtMaxCycle.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMaxCycle.MaxLength = 2
        Me.txtMaxCycle.Name = "txtMaxCycle"
        Me.txtMaxCycle.Size = New System.Drawing.Size(82, 22)
        Me.txtMaxCycle.TabIndex = 241
        Me.txtMaxCycle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtMaxCycle, "0 .. 32")
        '
        'txtPause
        '
        Me.txtPause.BackColor = System.Drawing.Color.White
        Me.txtPause.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPause.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtPause.Location = New System.Drawing.Point(256, 97)
        Me.txtPause.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPause.MaxLength = 3
        Me.txtPause.Name = "txtPause"
        Me.txtPause.Size = New System.Drawing.Size(82, 22)
        Me.txtPause.TabIndex = 239
        Me.txtPause.Text = "0"
        Me.txtPause.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtPause, "0 .. 180 secondi")
        '
        'txtCycle
        '
        Me.txtCycle.BackColor = System.Drawing.Color.White
        Me.txtCycle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCycle.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtCycle.Location = New System.Drawing.Point(256, 69)
        Me.txtCycle.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCycle.MaxLength = 3
        Me.txtCycle.Name = "txtCycle"
        Me.txtCycle.Size = New System.Drawing.Size(82, 22)
        Me.txtCycle.TabIndex = 237
        Me.txtCycle.Text = "0"
        Me.txtCycle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCycle, "0 .. 180 secondi")
        '
        'btnGlobal
        '
        Me.btnGlobal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnGlobal.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnGlobal.FlatAppearance.BorderSize = 2
        Me.btnGlobal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnGlobal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(12, Byte), Integer))
        Me.btnGlobal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGlobal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.btnGlobal.Image = CType(resources.GetObject("btnGlobal.Image"), System.Drawing.Image)
        Me.btnGlobal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGlobal.Location = New System.Drawing.Point(21, 4)
        Me.btnGlobal.Name = "btnGlobal"
        Me.btnGlobal.Size = New System.Drawing.Size(142, 46)
        Me.btnGlobal.TabIndex = 809
        Me.btnGlobal.TabStop = False
        Me.btnGlobal.Text = "STATO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " GENERALE"
        Me.btnGlobal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnGlobal, "Aggiorna tutti gli stati di impianto")
        Me.btnGlobal.UseVisualStyleBackColor = False
        '
        'lblACFilter
        '
        Me.lblACFilter.BackColor = System.Drawing.Color.Gray
        Me.lblACFilter.Enabled = False
        Me.lblACFilter.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblACFilter.ForeColor = System.Drawing.Color.White
        Me.lblACFilter.Image = CType(resources.GetObject("lblACFilter.Image"), System.Drawing.Image)
        Me.lblACFilter.Location = New System.Drawing.Point(129, 22)
        Me.lblACFilter.Name = "lblACFilter"
        Me.lblACFilter.Size = New System.Drawing.Size(52, 48)
        Me.lblACFilter.TabIndex = 810
        Me.lblACFilter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblACFilter, "Filtraggio Mancanza Rete in corso!")
        '
        'lblLAN
        '
        Me.lblLAN.BackColor = System.Drawing.Color.Gray
        Me.lblLAN.Enabled = False
        Me.lblLAN.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLAN.ForeColor = System.Drawing.Color.White
        Me.lblLAN.Image = CType(resources.GetObject("lblLAN.Image"), System.Drawing.Image)
        Me.lblLAN.Location = New System.Drawing.Point(306, 22)
        Me.lblLAN.Name = "lblLAN"
        Me.lblLAN.Size = New System.Drawing.Size(52, 48)
        Me.lblLAN.TabIndex = 811
        Me.lblLAN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblLAN, "Stato LAN")
        '
        'lblGPRS
        '
        Me.lblGPRS.BackColor = System.Drawing.Color.Gray
        Me.lblGPRS.Enabled = False
        Me.lblGPRS.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGPRS.ForeColor = System.Drawing.Color.White
        Me.lblGPRS.Image = CType(resources.GetObject("lblGPRS.Image"), System.Drawing.Image)
        Me.lblGPRS.Location = New System.Drawing.Point(365, 22)
        Me.lblGPRS.Name = "lblGPRS"
        Me.lblGPRS.Size = New System.Drawing.Size(52, 48)
        Me.lblGPRS.TabIndex = 812
        Me.lblGPRS.Text = "b<"
        Me.lblGPRS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblGPRS, "Stato Registrazione")
        '
        'lblSIGNAL
        '
        Me.lblSIGNAL.BackColor = System.Drawing.Color.Gray
        Me.lblSIGNAL.Enabled = False
        Me.lblSIGNAL.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSIGNAL.ForeColor = System.Drawing.Color.White
        Me.lblSIGNAL.Image = CType(resources.GetObject("lblSIGNAL.Image"), System.Drawing.Image)
        Me.lblSIGNAL.Location = New System.Drawing.Point(424, 22)
        Me.lblSIGNAL.Name = "lblSIGNAL"
        Me.lblSIGNAL.Size = New System.Drawing.Size(52, 48)
        Me.lblSIGNAL.TabIndex = 813
        Me.lblSIGNAL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSIGNAL, "Presenza Jammer")
        '
        'txtNumeroSchede
        '
        Me.txtNumeroSchede.BackColor = System.Drawing.Color.White
        Me.txtNumeroSchede.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroSchede.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtNumeroSchede.Location = New System.Drawing.Point(190, 79)
        Me.txtNumeroSchede.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNumeroSchede.Name = "txtNumeroSchede"
        Me.txtNumeroSchede.ReadOnly = True
        Me.txtNumeroSchede.Size = New System.Drawing.Size(44, 22)
        Me.txtNumeroSchede.TabIndex = 816
        Me.txtNumeroSchede.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtNumeroSchede, "1..3")
        '
        'btnTelecLearn
        '
        Me.btnTelecLearn.BackColor = System.Drawing.Color.LightGray
        Me.btnTelecLearn.FlatAppearance.BorderColor = System.Drawing.Color.Brown
        Me.btnTelecLearn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.btnTelecLearn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkKhaki
        Me.btnTelecLearn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTelecLearn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTelecLearn.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnTelecLearn.Image = CType(resources.GetObject("btnTelecLearn.Image"), System.Drawing.Image)
        Me.btnTelecLearn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTelecLearn.Location = New System.Drawing.Point(132, nlblOut)
        Me.btnTelecLearn.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnTelecLearn.Name = "btnTelecLearn"
        Me.btnTelecLearn.Size = New System.Drawing.Size(155, 54)
        Me.btnTelecLearn.TabIndex = 813
        Me.btnTelecLearn.Text = "Apprendi" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Telecomando" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Utente"
        Me.btnTelecLearn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnTelecLearn, "Numero 1.. 32")
        Me.btnTelecLearn.UseVisualStyleBackColor = False
        '
        'btnStopLearnTelec
        '
        Me.btnStopLearnTelec.BackColor = System.Drawing.Color.White
        Me.btnStopLearnTelec.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnStopLearnTelec.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnStopLearnTelec.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnStopLearnTelec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStopLearnTelec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStopLearnTelec.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStopLearnTelec.Location = New System.Drawing.Point(165, 63)
        Me.btnStopLearnTelec.Margin = New System.Windows.Forms.Padding(2)
        Me.btnStopLearnTelec.Name = "btnStopLearnTelec"
        Me.btnStopLearnTelec.Size = New System.Drawing.Size(119, 26)
        Me.btnStopLearnTelec.TabIndex = 809
        Me.btnStopLearnTelec.Text = "Fine Attesa"
        Me.ToolTip1.SetToolTip(Me.btnStopLearnTelec, "Conferma i nuovi paramerti programmati")
        Me.btnStopLearnTelec.UseVisualStyleBackColor = False
        '
        'txtUt
        '
        Me.txtUt.BackColor = System.Drawing.Color.White
        Me.txtUt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUt.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtUt.Location = New System.Drawing.Point(58, 299)
        Me.txtUt.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtUt.MaxLength = 3
        Me.txtUt.Name = "txtUt"
        Me.txtUt.ReadOnly = True
        Me.txtUt.Size = New System.Drawing.Size(58, 22)
        Me.txtUt.TabIndex = 814
        Me.txtUt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtUt, "N° Telecomando Utente  1 .. 32")
        '
        'btnPause
        '
        Me.btnPause.BackColor = System.Drawing.Color.LightGray
        Me.btnPause.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnPause.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnPause.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnPause.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPause.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPause.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPause.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnPause.Image = CType(resources.GetObject("btnPause.Image"), System.Drawing.Image)
        Me.btnPause.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPause.Location = New System.Drawing.Point(22, 95)
        Me.btnPause.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPause.Name = "btnPause"
        Me.btnPause.Size = New System.Drawing.Size(124, 50)
        Me.btnPause.TabIndex = 808
        Me.btnPause.Text = "Blocco" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "trasmissioni" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnPause.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnPause, "Blocco durante service")
        Me.btnPause.UseVisualStyleBackColor = False
        '
        'btnUpLoadFw
        '
        Me.btnUpLoadFw.BackColor = System.Drawing.Color.LightGray
        Me.btnUpLoadFw.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnUpLoadFw.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnUpLoadFw.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnUpLoadFw.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnUpLoadFw.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpLoadFw.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpLoadFw.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnUpLoadFw.Image = CType(resources.GetObject("btnUpLoadFw.Image"), System.Drawing.Image)
        Me.btnUpLoadFw.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpLoadFw.Location = New System.Drawing.Point(7, 135)
        Me.btnUpLoadFw.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUpLoadFw.Name = "btnUpLoadFw"
        Me.btnUpLoadFw.Size = New System.Drawing.Size(165, 54)
        Me.btnUpLoadFw.TabIndex = 576
        Me.btnUpLoadFw.TabStop = False
        Me.btnUpLoadFw.Text = "UPLOAD" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FIRMWARE"
        Me.btnUpLoadFw.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnUpLoadFw, "Aggiornamento Firmware")
        Me.btnUpLoadFw.UseVisualStyleBackColor = False
        '
        'btnCloseId3
        '
        Me.btnCloseId3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnCloseId3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnCloseId3.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnCloseId3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnCloseId3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCloseId3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseId3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseId3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.btnCloseId3.Image = CType(resources.GetObject("btnCloseId3.Image"), System.Drawing.Image)
        Me.btnCloseId3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCloseId3.Location = New System.Drawing.Point(11, 189)
        Me.btnCloseId3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnCloseId3.Name = "btnCloseId3"
        Me.btnCloseId3.Size = New System.Drawing.Size(114, 46)
        Me.btnCloseId3.TabIndex = 868
        Me.btnCloseId3.Text = "Mostra come" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stato Zone"
        Me.btnCloseId3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnCloseId3, "Set Vista a 64 Zone")
        Me.btnCloseId3.UseVisualStyleBackColor = False
        '
        'btnViewID3
        '
        Me.btnViewID3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnViewID3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnViewID3.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnViewID3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnViewID3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnViewID3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewID3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewID3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.btnViewID3.Image = CType(resources.GetObject("btnViewID3.Image"), System.Drawing.Image)
        Me.btnViewID3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnViewID3.Location = New System.Drawing.Point(328, 4)
        Me.btnViewID3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnViewID3.Name = "btnViewID3"
        Me.btnViewID3.Size = New System.Drawing.Size(114, 46)
        Me.btnViewID3.TabIndex = 868
        Me.btnViewID3.TabStop = False
        Me.btnViewID3.Text = "Mostra come" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stato Ingressi"
        Me.btnViewID3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnViewID3, "Set Vista 8 Ingressi ID3")
        Me.btnViewID3.UseVisualStyleBackColor = False
        '
        'btnIconDisplay_2
        '
        Me.btnIconDisplay_2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnIconDisplay_2.BackgroundImage = CType(resources.GetObject("btnIconDisplay_2.BackgroundImage"), System.Drawing.Image)
        Me.btnIconDisplay_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnIconDisplay_2.FlatAppearance.BorderSize = 0
        Me.btnIconDisplay_2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.btnIconDisplay_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIconDisplay_2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnIconDisplay_2.Location = New System.Drawing.Point(282, 142)
        Me.btnIconDisplay_2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnIconDisplay_2.Name = "btnIconDisplay_2"
        Me.btnIconDisplay_2.Size = New System.Drawing.Size(26, 50)
        Me.btnIconDisplay_2.TabIndex = 807
        Me.ToolTip1.SetToolTip(Me.btnIconDisplay_2, "Pagina Iniziale")
        Me.btnIconDisplay_2.UseVisualStyleBackColor = False
        '
        'btnAskSms
        '
        Me.btnAskSms.BackColor = System.Drawing.Color.Gainsboro
        Me.btnAskSms.Enabled = False
        Me.btnAskSms.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnAskSms.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnAskSms.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAskSms.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAskSms.Location = New System.Drawing.Point(85, 6)
        Me.btnAskSms.Name = "btnAskSms"
        Me.btnAskSms.Size = New System.Drawing.Size(122, 31)
        Me.btnAskSms.TabIndex = 869
        Me.btnAskSms.Text = "Richiesta SMS (Perseo/UlixServer)"
        Me.ToolTip1.SetToolTip(Me.btnAskSms, "Chiedi alla periferica di trasmettere un sms")
        Me.btnAskSms.UseVisualStyleBackColor = False
        Me.btnAskSms.Visible = False
        '
        'txtMaxLanData
        '
        Me.txtMaxLanData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxLanData.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtMaxLanData.Location = New System.Drawing.Point(183, 48)
        Me.txtMaxLanData.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMaxLanData.MaxLength = 6
        Me.txtMaxLanData.Name = "txtMaxLanData"
        Me.txtMaxLanData.Size = New System.Drawing.Size(62, 22)
        Me.txtMaxLanData.TabIndex = 122
        Me.txtMaxLanData.Text = "180"
        Me.txtMaxLanData.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtMaxLanData, "40 .. 32000")
        '
        'txtNoLanData
        '
        Me.txtNoLanData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoLanData.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtNoLanData.Location = New System.Drawing.Point(183, 12)
        Me.txtNoLanData.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNoLanData.MaxLength = 6
        Me.txtNoLanData.Name = "txtNoLanData"
        Me.txtNoLanData.Size = New System.Drawing.Size(62, 22)
        Me.txtNoLanData.TabIndex = 121
        Me.txtNoLanData.Text = "180"
        Me.txtNoLanData.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtNoLanData, "20 .. 32000")
        '
        'chkLife
        '
        Me.chkLife.AutoSize = True
        Me.chkLife.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLife.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkLife.Location = New System.Drawing.Point(195, 2)
        Me.chkLife.Name = "chkLife"
        Me.chkLife.Size = New System.Drawing.Size(118, 34)
        Me.chkLife.TabIndex = 867
        Me.chkLife.Text = "Mantieni attiva la" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "connessione"
        Me.ToolTip1.SetToolTip(Me.chkLife, "Richiesta periodica TIME")
        Me.chkLife.UseVisualStyleBackColor = True
        '
        'btnCollaudoRead
        '
        Me.btnCollaudoRead.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnCollaudoRead.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnCollaudoRead.FlatAppearance.BorderSize = 2
        Me.btnCollaudoRead.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnCollaudoRead.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(12, Byte), Integer))
        Me.btnCollaudoRead.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCollaudoRead.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(nLabelZone, Byte), Integer))
        Me.btnCollaudoRead.Image = CType(resources.GetObject("btnCollaudoRead.Image"), System.Drawing.Image)
        Me.btnCollaudoRead.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCollaudoRead.Location = New System.Drawing.Point(6, 6)
        Me.btnCollaudoRead.Name = "btnCollaudoRead"
        Me.btnCollaudoRead.Size = New System.Drawing.Size(142, 46)
        Me.btnCollaudoRead.TabIndex = 825
        Me.btnCollaudoRead.Text = "Leggi Stato" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Generale"
        Me.btnCollaudoRead.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnCollaudoRead, "Aggiorna tutti gli stati di impianto")
        Me.btnCollaudoRead.UseVisualStyleBackColor = False
        '
        'txtPack
        '
        Me.txtPack.BackColor = System.Drawing.Color.Gainsboro
        Me.txtPack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.txtPack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtPack.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.txtPack.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.txtPack.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtPack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtPack.Font = New System.Drawing.Font("Verdana", 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPack.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtPack.Image = CType(resources.GetObject("txtPack.Image"), System.Drawing.Image)
        Me.txtPack.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtPack.Location = New System.Drawing.Point(7, 327)
        Me.txtPack.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPack.Name = "txtPack"
        Me.txtPack.Size = New System.Drawing.Size(122, 37)
        Me.txtPack.TabIndex = 808
        Me.txtPack.Tag = "10"
        Me.txtPack.Text = "Set default" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "di fabbrica"
        Me.txtPack.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.txtPack, "Programma parametri di fabbrica")
        Me.txtPack.UseVisualStyleBackColor = False
        '
        'btnInfoApn
        '
        Me.btnInfoApn.BackColor = System.Drawing.Color.Transparent
        Me.btnInfoApn.BackgroundImage = CType(resources.GetObject("btnInfoApn.BackgroundImage"), System.Drawing.Image)
        Me.btnInfoApn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInfoApn.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnInfoApn.FlatAppearance.BorderSize = 0
        Me.btnInfoApn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.btnInfoApn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnInfoApn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInfoApn.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInfoApn.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnInfoApn.Location = New System.Drawing.Point(4, 39)
        Me.btnInfoApn.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnInfoApn.Name = "btnInfoApn"
        Me.btnInfoApn.Size = New System.Drawing.Size(27, 27)
        Me.btnInfoApn.TabIndex = 843
        Me.ToolTip1.SetToolTip(Me.btnInfoApn, "Informazioni sui parametri per APN e SIM")
        Me.btnInfoApn.UseVisualStyleBackColor = False
        '
        'txtUserName
        '
        Me.txtUserName.BackColor = System.Drawing.Color.White
        Me.txtUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtUserName.Location = New System.Drawing.Point(78, 39)
        Me.txtUserName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserName.MaxLength = 41
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(121, 22)
        Me.txtUserName.TabIndex = 844
        Me.txtUserName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtUserName, "Max. 40 caratteri")
        Me.txtUserName.Visible = False
        '
        'txtPassword
        '
        Me.txtPassword.BackColor = System.Drawing.Color.White
        Me.txtPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtPassword.Location = New System.Drawing.Point(78, 62)
    End Sub

End Class
