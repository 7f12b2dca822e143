<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formPortSetting
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formPortSetting))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.chkOpenComPortOnStartup = New System.Windows.Forms.CheckBox()
        Me.gbxHandshaking = New System.Windows.Forms.GroupBox()
        Me.cmbHandshaking = New System.Windows.Forms.ComboBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.gbxBitRate = New System.Windows.Forms.GroupBox()
        Me.cmbBitRate = New System.Windows.Forms.ComboBox()
        Me.gbxPort = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbPort = New System.Windows.Forms.ComboBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.gbxPOpen = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblStartUp = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblPortStatus = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblBitRate = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblPortName = New System.Windows.Forms.Label()
        Me.gbxHandshaking.SuspendLayout()
        Me.gbxBitRate.SuspendLayout()
        Me.gbxPort.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gbxPOpen.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(159, 103)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(94, 35)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'chkOpenComPortOnStartup
        '
        Me.chkOpenComPortOnStartup.AutoSize = True
        Me.chkOpenComPortOnStartup.ForeColor = System.Drawing.Color.RoyalBlue
        Me.chkOpenComPortOnStartup.Location = New System.Drawing.Point(118, 78)
        Me.chkOpenComPortOnStartup.Name = "chkOpenComPortOnStartup"
        Me.chkOpenComPortOnStartup.Size = New System.Drawing.Size(129, 17)
        Me.chkOpenComPortOnStartup.TabIndex = 12
        Me.chkOpenComPortOnStartup.Text = "Open COM on startup"
        Me.chkOpenComPortOnStartup.UseVisualStyleBackColor = True
        '
        'gbxHandshaking
        '
        Me.gbxHandshaking.Controls.Add(Me.cmbHandshaking)
        Me.gbxHandshaking.Location = New System.Drawing.Point(22, 483)
        Me.gbxHandshaking.Name = "gbxHandshaking"
        Me.gbxHandshaking.Size = New System.Drawing.Size(126, 50)
        Me.gbxHandshaking.TabIndex = 11
        Me.gbxHandshaking.TabStop = False
        Me.gbxHandshaking.Text = "Handshaking"
        '
        'cmbHandshaking
        '
        Me.cmbHandshaking.FormattingEnabled = True
        Me.cmbHandshaking.Location = New System.Drawing.Point(10, 19)
        Me.cmbHandshaking.Name = "cmbHandshaking"
        Me.cmbHandshaking.Size = New System.Drawing.Size(110, 21)
        Me.cmbHandshaking.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.btnOK.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnOK.Location = New System.Drawing.Point(306, 103)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 35)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "Open"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'gbxBitRate
        '
        Me.gbxBitRate.Controls.Add(Me.cmbBitRate)
        Me.gbxBitRate.Location = New System.Drawing.Point(280, 19)
        Me.gbxBitRate.Name = "gbxBitRate"
        Me.gbxBitRate.Size = New System.Drawing.Size(120, 49)
        Me.gbxBitRate.TabIndex = 9
        Me.gbxBitRate.TabStop = False
        Me.gbxBitRate.Text = "Bit Rate"
        '
        'cmbBitRate
        '
        Me.cmbBitRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBitRate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cmbBitRate.FormattingEnabled = True
        Me.cmbBitRate.Location = New System.Drawing.Point(6, 19)
        Me.cmbBitRate.Name = "cmbBitRate"
        Me.cmbBitRate.Size = New System.Drawing.Size(104, 21)
        Me.cmbBitRate.TabIndex = 0
        '
        'gbxPort
        '
        Me.gbxPort.BackColor = System.Drawing.Color.White
        Me.gbxPort.Controls.Add(Me.Label5)
        Me.gbxPort.Controls.Add(Me.GroupBox1)
        Me.gbxPort.Controls.Add(Me.btnRefresh)
        Me.gbxPort.Controls.Add(Me.btnCancel)
        Me.gbxPort.Controls.Add(Me.btnOK)
        Me.gbxPort.Controls.Add(Me.chkOpenComPortOnStartup)
        Me.gbxPort.Controls.Add(Me.gbxBitRate)
        Me.gbxPort.Controls.Add(Me.btnClose)
        Me.gbxPort.ForeColor = System.Drawing.Color.RoyalBlue
        Me.gbxPort.Location = New System.Drawing.Point(10, 11)
        Me.gbxPort.Name = "gbxPort"
        Me.gbxPort.Size = New System.Drawing.Size(411, 153)
        Me.gbxPort.TabIndex = 8
        Me.gbxPort.TabStop = False
        Me.gbxPort.Text = "Available"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label5.Location = New System.Drawing.Point(51, 41)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Refresh"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbPort)
        Me.GroupBox1.Location = New System.Drawing.Point(118, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(120, 49)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Port"
        '
        'cmbPort
        '
        Me.cmbPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPort.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cmbPort.FormattingEnabled = True
        Me.cmbPort.Location = New System.Drawing.Point(6, 19)
        Me.cmbPort.Name = "cmbPort"
        Me.cmbPort.Size = New System.Drawing.Size(104, 21)
        Me.cmbPort.TabIndex = 0
        '
        'btnRefresh
        '
        Me.btnRefresh.FlatAppearance.BorderColor = System.Drawing.Color.SlateGray
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.Location = New System.Drawing.Point(11, 27)
        Me.btnRefresh.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(38, 41)
        Me.btnRefresh.TabIndex = 18
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnClose.Location = New System.Drawing.Point(12, 103)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(94, 35)
        Me.btnClose.TabIndex = 14
        Me.btnClose.Text = "Close"
        '
        'gbxPOpen
        '
        Me.gbxPOpen.Controls.Add(Me.Label6)
        Me.gbxPOpen.Controls.Add(Me.Label1)
        Me.gbxPOpen.Controls.Add(Me.lblStartUp)
        Me.gbxPOpen.Controls.Add(Me.Label4)
        Me.gbxPOpen.Controls.Add(Me.lblPortStatus)
        Me.gbxPOpen.Controls.Add(Me.Label3)
        Me.gbxPOpen.Controls.Add(Me.lblBitRate)
        Me.gbxPOpen.Controls.Add(Me.Label2)
        Me.gbxPOpen.Controls.Add(Me.lblPortName)
        Me.gbxPOpen.ForeColor = System.Drawing.Color.DimGray
        Me.gbxPOpen.Location = New System.Drawing.Point(22, 323)
        Me.gbxPOpen.Name = "gbxPOpen"
        Me.gbxPOpen.Size = New System.Drawing.Size(442, 153)
        Me.gbxPOpen.TabIndex = 15
        Me.gbxPOpen.TabStop = False
        Me.gbxPOpen.Text = "Port Default"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.SlateGray
        Me.Label6.Location = New System.Drawing.Point(9, 30)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "COM:"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateGray
        Me.Label1.Location = New System.Drawing.Point(9, 93)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(428, 50)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Per cambiare la selezione di impiego di una porta COM già assegnata ed aperta occo" &
    "rre prima effettuare la sua chiusura." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Non è possibile cambiare le impostazioni di una COM quando l" &
    "a COM è aperta."
        '
        'lblStartUp
        '
        Me.lblStartUp.BackColor = System.Drawing.Color.White
        Me.lblStartUp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStartUp.ForeColor = System.Drawing.Color.SlateGray
        Me.lblStartUp.Location = New System.Drawing.Point(301, 58)
        Me.lblStartUp.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblStartUp.Name = "lblStartUp"
        Me.lblStartUp.Size = New System.Drawing.Size(31, 19)
        Me.lblStartUp.TabIndex = 23
        Me.lblStartUp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.SlateGray
        Me.Label4.Location = New System.Drawing.Point(172, 60)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(113, 13)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Open COM on startup:"
        '
        'lblPortStatus
        '
        Me.lblPortStatus.BackColor = System.Drawing.Color.White
        Me.lblPortStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPortStatus.ForeColor = System.Drawing.Color.SlateGray
        Me.lblPortStatus.Location = New System.Drawing.Point(61, 55)
        Me.lblPortStatus.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPortStatus.Name = "lblPortStatus"
        Me.lblPortStatus.Size = New System.Drawing.Size(83, 19)
        Me.lblPortStatus.TabIndex = 21
        Me.lblPortStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.SlateGray
        Me.Label3.Location = New System.Drawing.Point(9, 60)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Status:"
        '
        'lblBitRate
        '
        Me.lblBitRate.BackColor = System.Drawing.Color.White
        Me.lblBitRate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBitRate.ForeColor = System.Drawing.Color.SlateGray
        Me.lblBitRate.Location = New System.Drawing.Point(248, 28)
        Me.lblBitRate.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBitRate.Name = "lblBitRate"
        Me.lblBitRate.Size = New System.Drawing.Size(83, 19)
        Me.lblBitRate.TabIndex = 19
        Me.lblBitRate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.SlateGray
        Me.Label2.Location = New System.Drawing.Point(172, 30)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Bit Rate:"
        '
        'lblPortName
        '
        Me.lblPortName.BackColor = System.Drawing.Color.White
        Me.lblPortName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPortName.ForeColor = System.Drawing.Color.SlateGray
        Me.lblPortName.Location = New System.Drawing.Point(61, 28)
        Me.lblPortName.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPortName.Name = "lblPortName"
        Me.lblPortName.Size = New System.Drawing.Size(83, 19)
        Me.lblPortName.TabIndex = 18
        Me.lblPortName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'formPortSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(431, 173)
        Me.Controls.Add(Me.gbxPort)
        Me.Controls.Add(Me.gbxHandshaking)
        Me.Controls.Add(Me.gbxPOpen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.Name = "formPortSetting"
        Me.Text = "  Scelta Porta Seriale (57600 b/s)"
        Me.gbxHandshaking.ResumeLayout(False)
        Me.gbxBitRate.ResumeLayout(False)
        Me.gbxPort.ResumeLayout(False)
        Me.gbxPort.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.gbxPOpen.ResumeLayout(False)
        Me.gbxPOpen.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkOpenComPortOnStartup As System.Windows.Forms.CheckBox
    Friend WithEvents gbxHandshaking As System.Windows.Forms.GroupBox
    Friend WithEvents cmbHandshaking As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents gbxBitRate As System.Windows.Forms.GroupBox
    Friend WithEvents cmbBitRate As System.Windows.Forms.ComboBox
    Friend WithEvents gbxPort As System.Windows.Forms.GroupBox
    Friend WithEvents cmbPort As System.Windows.Forms.ComboBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents gbxPOpen As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblPortName As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents lblBitRate As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblPortStatus As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblStartUp As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
