Imports System.IO.Ports
Imports System.Management
Imports System.ComponentModel
Imports System.Text
Imports System.Management.ManagementBaseObject
Imports System.Data.SqlClient

Partial Public Class formBase
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formBase))
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(17, 16)
        Me.Label87.TabIndex = 524
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label62
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label62.Location = New System.Drawing.Point(329, 114)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(44, 13)
        Me.Label62.TabIndex = 677
        Me.Label62.Text = "Esclusa"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label69
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label69.Location = New System.Drawing.Point(329, 159)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(82, 13)
        Me.Label69.TabIndex = 679
        Me.Label69.Text = "Batteria Scarica"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label93
        Me.Label93.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label93.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label93.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.Black
        Me.Label93.Location = New System.Drawing.Point(309, 137)
        Me.Label93.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(17, 16)
        Me.Label93.TabIndex = 526
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pnlStatusZone
        Me.pnlStatusZone.AutoScroll = True
        Me.pnlStatusZone.BackColor = System.Drawing.Color.White
        Me.pnlStatusZone.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlStatusZone.Controls.Add(Me.lbl_StatusMaster)
        Me.pnlStatusZone.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlStatusZone.Location = New System.Drawing.Point(9, 58)
        Me.pnlStatusZone.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlStatusZone.Name = "pnlStatusZone"
        Me.pnlStatusZone.Size = New System.Drawing.Size(292, 120)
        Me.pnlStatusZone.TabIndex = 669
        'lbl_StatusMaster
        Me.lbl_StatusMaster.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl_StatusMaster.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_StatusMaster.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_StatusMaster.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lbl_StatusMaster.Location = New System.Drawing.Point(1, 1)
        Me.lbl_StatusMaster.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_StatusMaster.Name = "lbl_StatusMaster"
        Me.lbl_StatusMaster.Size = New System.Drawing.Size(29, 21)
        Me.lbl_StatusMaster.TabIndex = 730
        Me.lbl_StatusMaster.Text = "66"
        Me.lbl_StatusMaster.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_StatusMaster.Visible = False
        'pnlSirene
        Me.pnlSirene.BackColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.pnlSirene.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSirene.Controls.Add(Me.Label142)
        Me.pnlSirene.Controls.Add(Me.btnSirOff)
        Me.pnlSirene.Controls.Add(Me.Label58)
        Me.pnlSirene.Controls.Add(Me.lblSirExtAb)
        Me.pnlSirene.Controls.Add(Me.lblRelAb)
        Me.pnlSirene.Controls.Add(Me.lblSirIntAb)
        Me.pnlSirene.Controls.Add(Me.btnSirOn)
        Me.pnlSirene.Controls.Add(Me.labelStatusSirExt)
        Me.pnlSirene.Controls.Add(Me.chkEnabRelay)
        Me.pnlSirene.Controls.Add(Me.Label89)
        Me.pnlSirene.Controls.Add(Me.btnDisableSir)
        Me.pnlSirene.Controls.Add(Me.labelStatusSirIn)
        Me.pnlSirene.Controls.Add(Me.LabelStatusRelay)
        Me.pnlSirene.Controls.Add(Me.chkEnabSirExt)
        Me.pnlSirene.Controls.Add(Me.chkEnabSirIn)
        Me.pnlSirene.Controls.Add(Me.btnEnableSir)
        Me.pnlSirene.Location = New System.Drawing.Point(3, 314)
        Me.pnlSirene.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlSirene.Name = "pnlSirene"
        Me.pnlSirene.Size = New System.Drawing.Size(951, 85)
        Me.pnlSirene.TabIndex = 408
        'Label142
        Me.Label142.AutoSize = True
        Me.Label142.BackColor = System.Drawing.Color.Transparent
        Me.Label142.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label142.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label142.Location = New System.Drawing.Point(858, 9)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(53, 60)
        Me.Label142.TabIndex = 414
        Me.Label142.Text = "SPEGNI" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sirena e" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Disattiva" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "relay"
        Me.Label142.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label58
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label58.Location = New System.Drawing.Point(683, 9)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(53, 60)
        Me.Label58.TabIndex = 413
        Me.Label58.Text = "ATTIVA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sirena e" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Relay" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(1 ciclo)"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblSirExtAb
        Me.lblSirExtAb.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblSirExtAb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSirExtAb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSirExtAb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSirExtAb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lblSirExtAb.Location = New System.Drawing.Point(199, 55)
        Me.lblSirExtAb.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSirExtAb.Name = "lblSirExtAb"
        Me.lblSirExtAb.Size = New System.Drawing.Size(94, 18)
        Me.lblSirExtAb.TabIndex = 412
        Me.lblSirExtAb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblRelAb
        Me.lblRelAb.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblRelAb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRelAb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblRelAb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRelAb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lblRelAb.Location = New System.Drawing.Point(199, 33)
        Me.lblRelAb.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRelAb.Name = "lblRelAb"
        Me.lblRelAb.Size = New System.Drawing.Size(94, 18)
        Me.lblRelAb.TabIndex = 411
        Me.lblRelAb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblSirIntAb
        Me.lblSirIntAb.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblSirIntAb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSirIntAb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSirIntAb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSirIntAb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lblSirIntAb.Location = New System.Drawing.Point(199, 11)
        Me.lblSirIntAb.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSirIntAb.Name = "lblSirIntAb"
        Me.lblSirIntAb.Size = New System.Drawing.Size(94, 18)
        Me.lblSirIntAb.TabIndex = 410
        Me.lblSirIntAb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'labelStatusSirExt
        Me.labelStatusSirExt.BackColor = System.Drawing.Color.White
        Me.labelStatusSirExt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.labelStatusSirExt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelStatusSirExt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.labelStatusSirExt.Location = New System.Drawing.Point(73, 55)
        Me.labelStatusSirExt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labelStatusSirExt.Name = "labelStatusSirExt"
        Me.labelStatusSirExt.Size = New System.Drawing.Size(121, 18)
        Me.labelStatusSirExt.TabIndex = 404
        Me.labelStatusSirExt.Text = "Sirena Wireless"
        Me.labelStatusSirExt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'chkEnabRelay
        Me.chkEnabRelay.AutoSize = True
        Me.chkEnabRelay.FlatAppearance.BorderColor = System.Drawing.Color.LightSlateGray
        Me.chkEnabRelay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnabRelay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.chkEnabRelay.Location = New System.Drawing.Point(414, 34)
        Me.chkEnabRelay.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEnabRelay.Name = "chkEnabRelay"
        Me.chkEnabRelay.Size = New System.Drawing.Size(57, nLabelMix)
        Me.chkEnabRelay.TabIndex = 403
        Me.chkEnabRelay.Text = "Relay"
        Me.chkEnabRelay.UseVisualStyleBackColor = True
        'Label89
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label89.Location = New System.Drawing.Point(2, 3)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(58, nlblOut)
        Me.Label89.TabIndex = 402
        Me.Label89.Text = "STATO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SIRENE"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'labelStatusSirIn
        Me.labelStatusSirIn.BackColor = System.Drawing.Color.White
        Me.labelStatusSirIn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.labelStatusSirIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelStatusSirIn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.labelStatusSirIn.Location = New System.Drawing.Point(73, 11)
        Me.labelStatusSirIn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labelStatusSirIn.Name = "labelStatusSirIn"
        Me.labelStatusSirIn.Size = New System.Drawing.Size(121, 18)
        Me.labelStatusSirIn.TabIndex = 390
        Me.labelStatusSirIn.Text = "Sirena Interna"
        Me.labelStatusSirIn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'LabelStatusRelay
        Me.LabelStatusRelay.BackColor = System.Drawing.Color.White
        Me.LabelStatusRelay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LabelStatusRelay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStatusRelay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.LabelStatusRelay.Location = New System.Drawing.Point(73, 33)
        Me.LabelStatusRelay.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelStatusRelay.Name = "LabelStatusRelay"
        Me.LabelStatusRelay.Size = New System.Drawing.Size(121, 18)
        Me.LabelStatusRelay.TabIndex = 389
        Me.LabelStatusRelay.Text = "Relay"
        Me.LabelStatusRelay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'chkEnabSirExt
        Me.chkEnabSirExt.AutoSize = True
        Me.chkEnabSirExt.FlatAppearance.BorderColor = System.Drawing.Color.LightSlateGray
        Me.chkEnabSirExt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnabSirExt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.chkEnabSirExt.Location = New System.Drawing.Point(414, 55)
        Me.chkEnabSirExt.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEnabSirExt.Name = "chkEnabSirExt"
        Me.chkEnabSirExt.Size = New System.Drawing.Size(112, nLabelMix)
        Me.chkEnabSirExt.TabIndex = 393
        Me.chkEnabSirExt.Text = "Sirena Wireless"
        Me.chkEnabSirExt.UseVisualStyleBackColor = True
        'chkEnabSirIn
        Me.chkEnabSirIn.AutoSize = True
        Me.chkEnabSirIn.FlatAppearance.BorderColor = System.Drawing.Color.LightSlateGray
        Me.chkEnabSirIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnabSirIn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.chkEnabSirIn.Location = New System.Drawing.Point(414, 13)
        Me.chkEnabSirIn.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEnabSirIn.Name = "chkEnabSirIn"
        Me.chkEnabSirIn.Size = New System.Drawing.Size(103, nLabelMix)
        Me.chkEnabSirIn.TabIndex = 392
        Me.chkEnabSirIn.Text = "Sirena Interna"
        Me.chkEnabSirIn.UseVisualStyleBackColor = True
        'pnlOut
        Me.pnlOut.BackColor = System.Drawing.Color.White
        Me.pnlOut.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlOut.Controls.Add(Me.lblPosPnlOut)
        Me.pnlOut.Controls.Add(Me.cmbOutput)
        Me.pnlOut.Controls.Add(Me.Label97)
        Me.pnlOut.Controls.Add(Me.Label96)
        Me.pnlOut.Controls.Add(Me.Label95)
        Me.pnlOut.Controls.Add(Me.Label183)
        Me.pnlOut.Controls.Add(Me.Label185)
        Me.pnlOut.Controls.Add(Me.btnWriteOutput)
        Me.pnlOut.Controls.Add(Me.Label94)
        Me.pnlOut.Controls.Add(Me.GroupBox17)
        Me.pnlOut.Controls.Add(Me.Label72)
        Me.pnlOut.Controls.Add(Me.pnl32Out)
        Me.pnlOut.Location = New System.Drawing.Point(458, 174)
        Me.pnlOut.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlOut.Name = "pnlOut"
        Me.pnlOut.Size = New System.Drawing.Size(497, 133)
        Me.pnlOut.TabIndex = 407
        'lblPosPnlOut
        Me.lblPosPnlOut.BackColor = System.Drawing.Color.YellowGreen
        Me.lblPosPnlOut.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPosPnlOut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPosPnlOut.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPosPnlOut.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lblPosPnlOut.Location = New System.Drawing.Point(nLabelZone, 6)
        Me.lblPosPnlOut.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPosPnlOut.Name = "lblPosPnlOut"
        Me.lblPosPnlOut.Size = New System.Drawing.Size(10, 9)
        Me.lblPosPnlOut.TabIndex = 825
        Me.lblPosPnlOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPosPnlOut.Visible = False
        'cmbOutput
        Me.cmbOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOutput.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOutput.FormattingEnabled = True
        Me.cmbOutput.Items.AddRange(New Object() {"1  ", "2 ", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32"})
        Me.cmbOutput.Location = New System.Drawing.Point(437, 30)
        Me.cmbOutput.Name = "cmbOutput"
        Me.cmbOutput.Size = New System.Drawing.Size(46, 22)
        Me.cmbOutput.TabIndex = 806
        'Label97
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label97.Location = New System.Drawing.Point(21, 83)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(39, 13)
        Me.Label97.TabIndex = 824
        Me.Label97.Text = "Chiusa"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label96
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label96.Location = New System.Drawing.Point(21, 65)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(38, 13)
        Me.Label96.TabIndex = 823
        Me.Label96.Text = "Aperta"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label95
        Me.Label95.BackColor = System.Drawing.Color.Red
        Me.Label95.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label95.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.ForeColor = System.Drawing.Color.White
        Me.Label95.Location = New System.Drawing.Point(4, 82)
        Me.Label95.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(15, 14)
        Me.Label95.TabIndex = 807
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label183
        Me.Label183.AutoSize = True
        Me.Label183.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label183.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label183.Location = New System.Drawing.Point(350, 35)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(58, 15)
        Me.Label183.TabIndex = 822
        Me.Label183.Text = "N° Uscita"
        Me.Label183.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label185
        Me.Label185.AutoSize = True
        Me.Label185.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label185.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label185.Location = New System.Drawing.Point(349, 6)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(70, 16)
        Me.Label185.TabIndex = 541
        Me.Label185.Text = "COMANDI"
        Me.Label185.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label94
        Me.Label94.BackColor = System.Drawing.Color.YellowGreen
        Me.Label94.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label94.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label94.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label94.Location = New System.Drawing.Point(4, nLabelZone)
        Me.Label94.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(15, 14)
        Me.Label94.TabIndex = 806
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'GroupBox17
        Me.GroupBox17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox17.Controls.Add(Me.rbClose)
        Me.GroupBox17.Controls.Add(Me.rbOpen)
        Me.GroupBox17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(350, 58)
        Me.GroupBox17.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox17.Size = New System.Drawing.Size(80, 63)
        Me.GroupBox17.TabIndex = 540
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Azione"
        'rbClose
        Me.rbClose.AutoSize = True
        Me.rbClose.Checked = True
        Me.rbClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.rbClose.Location = New System.Drawing.Point(5, 41)
        Me.rbClose.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbClose.Name = "rbClose"
        Me.rbClose.Size = New System.Drawing.Size(60, nLabelMix)
        Me.rbClose.TabIndex = 385
        Me.rbClose.TabStop = True
        Me.rbClose.Text = "Chiudi"
        Me.rbClose.UseVisualStyleBackColor = True
        'rbOpen
        Me.rbOpen.AutoSize = True
        Me.rbOpen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOpen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.rbOpen.Location = New System.Drawing.Point(5, 18)
        Me.rbOpen.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbOpen.Name = "rbOpen"
        Me.rbOpen.Size = New System.Drawing.Size(46, nLabelMix)
        Me.rbOpen.TabIndex = 384
        Me.rbOpen.Text = "Apri"
        Me.rbOpen.UseVisualStyleBackColor = True
        'Label72
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label72.Location = New System.Drawing.Point(2, 6)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(57, nlblOut)
        Me.Label72.TabIndex = 388
        Me.Label72.Text = "STATO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "USCITE"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'pnl32Out
        Me.pnl32Out.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(107, Byte), Integer))
        Me.pnl32Out.Controls.Add(Me.lblURef)
        Me.pnl32Out.Location = New System.Drawing.Point(71, 6)
        Me.pnl32Out.Name = "pnl32Out"
        Me.pnl32Out.Size = New System.Drawing.Size(273, 114)
        Me.pnl32Out.TabIndex = 796
        'lblURef
        Me.lblURef.BackColor = System.Drawing.Color.Gainsboro
        Me.lblURef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblURef.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblURef.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.lblURef.Location = New System.Drawing.Point(17, 10)
        Me.lblURef.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblURef.Name = "lblURef"
        Me.lblURef.Size = New System.Drawing.Size(28, 22)
        Me.lblURef.TabIndex = 805
        Me.lblURef.Text = "32"
        Me.lblURef.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblURef.Visible = False
        'pnlComandoAree
        Me.pnlComandoAree.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.pnlComandoAree.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlComandoAree.Controls.Add(Me.Label82)
        Me.pnlComandoAree.Controls.Add(Me.chkC)
        Me.pnlComandoAree.Controls.Add(Me.chkA)
        Me.pnlComandoAree.Controls.Add(Me.chkB)
        Me.pnlComandoAree.Controls.Add(Me.btnSpegni)
        Me.pnlComandoAree.Controls.Add(Me.bntInserisci)
        Me.pnlComandoAree.Location = New System.Drawing.Point(458, 95)
        Me.pnlComandoAree.Name = "pnlComandoAree"
        Me.pnlComandoAree.Size = New System.Drawing.Size(308, 73)
        Me.pnlComandoAree.TabIndex = 832
        'Label82
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label82.Location = New System.Drawing.Point(84, 4)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(117, 16)
        Me.Label82.TabIndex = 541
        Me.Label82.Text = "COMANDO AREE"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'chkC
        Me.chkC.AutoSize = True
        Me.chkC.FlatAppearance.BorderColor = System.Drawing.Color.LightSlateGray
        Me.chkC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.chkC.Location = New System.Drawing.Point(187, nlblOut)
        Me.chkC.Margin = New System.Windows.Forms.Padding(4)
        Me.chkC.Name = "chkC"
        Me.chkC.Size = New System.Drawing.Size(36, 20)
        Me.chkC.TabIndex = 538
        Me.chkC.Text = "C"
        Me.chkC.UseVisualStyleBackColor = True
        'chkA
        Me.chkA.AutoSize = True
        Me.chkA.FlatAppearance.BorderColor = System.Drawing.Color.LightSlateGray
        Me.chkA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.chkA.Location = New System.Drawing.Point(89, nlblOut)
        Me.chkA.Margin = New System.Windows.Forms.Padding(4)
        Me.chkA.Name = "chkA"
        Me.chkA.Size = New System.Drawing.Size(36, 20)
        Me.chkA.TabIndex = 536
        Me.chkA.Text = "A"
        Me.chkA.UseVisualStyleBackColor = True
        'chkB
        Me.chkB.AutoSize = True
        Me.chkB.FlatAppearance.BorderColor = System.Drawing.Color.LightSlateGray
        Me.chkB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.chkB.Location = New System.Drawing.Point(139, nlblOut)
        Me.chkB.Margin = New System.Windows.Forms.Padding(4)
        Me.chkB.Name = "chkB"
        Me.chkB.Size = New System.Drawing.Size(36, 20)
        Me.chkB.TabIndex = 537
        Me.chkB.Text = "B"
        Me.chkB.UseVisualStyleBackColor = True
        'btnSetOutPari
        Me.btnSetOutPari.Location = New System.Drawing.Point(17, 355)
        Me.btnSetOutPari.Name = "btnSetOutPari"
        Me.btnSetOutPari.Size = New System.Drawing.Size(149, 21)
        Me.btnSetOutPari.TabIndex = 806
        Me.btnSetOutPari.TabStop = False
        Me.btnSetOutPari.Text = "Chiudi Uscite Pari"
        Me.btnSetOutPari.UseVisualStyleBackColor = True
        'pnlService
        Me.pnlService.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlService.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlService.Controls.Add(Me.pnlUpLoad)
        Me.pnlService.Controls.Add(Me.pnlTestIoT)
        Me.pnlService.Controls.Add(Me.pnlEvent)
        Me.pnlService.Controls.Add(Me.pnlCell)
        Me.pnlService.ForeColor = System.Drawing.Color.RoyalBlue
        Me.pnlService.Location = New System.Drawing.Point(194, 55)
        Me.pnlService.Name = "pnlService"
        Me.pnlService.Size = New System.Drawing.Size(766, 361)
        Me.pnlService.TabIndex = 0
        'pnlTestIoT
        Me.pnlTestIoT.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.pnlTestIoT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTestIoT.Controls.Add(Me.Panel32)
        Me.pnlTestIoT.Controls.Add(Me.Label234)
        Me.pnlTestIoT.Controls.Add(Me.Label206)
        Me.pnlTestIoT.Location = New System.Drawing.Point(56, 3)
        Me.pnlTestIoT.Name = "pnlTestIoT"
        Me.pnlTestIoT.Size = New System.Drawing.Size(752, 350)
        Me.pnlTestIoT.TabIndex = 881
        Me.pnlTestIoT.Visible = False
        'Panel32
        Me.Panel32.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel32.Controls.Add(Me.gpbxArchivio)
        Me.Panel32.Controls.Add(Me.Label240)
        Me.Panel32.Controls.Add(Me.Label238)
        Me.Panel32.Controls.Add(Me.btnSendIDPACK)
        Me.Panel32.Controls.Add(Me.btnSendIDCODE)
        Me.Panel32.Controls.Add(Me.txtntx)
        Me.Panel32.Controls.Add(Me.Label237)
        Me.Panel32.Controls.Add(Me.txtIDPACK)
        Me.Panel32.Controls.Add(Me.lblAT)
        Me.Panel32.Controls.Add(Me.btnCloseIoT)
        Me.Panel32.Controls.Add(Me.Label235)
        Me.Panel32.Controls.Add(Me.txtcid)
        Me.Panel32.Controls.Add(Me.btnTxNB)
        Me.Panel32.Controls.Add(Me.txtidnb)
        Me.Panel32.Location = New System.Drawing.Point(6, 136)
        Me.Panel32.Name = "Panel32"
        Me.Panel32.Size = New System.Drawing.Size(738, 208)
        Me.Panel32.TabIndex = 882
        'gpbxArchivio
        Me.gpbxArchivio.Controls.Add(Me.btnBattezza)
        Me.gpbxArchivio.Controls.Add(Me.cbxClienti)
        Me.gpbxArchivio.Controls.Add(Me.btnCLIENTI)
        Me.gpbxArchivio.Font = New System.Drawing.Font("DejaVu Serif Condensed", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpbxArchivio.Location = New System.Drawing.Point(456, 3)
        Me.gpbxArchivio.Name = "gpbxArchivio"
        Me.gpbxArchivio.Size = New System.Drawing.Size(272, 142)
        Me.gpbxArchivio.TabIndex = 898
        Me.gpbxArchivio.TabStop = False
        Me.gpbxArchivio.Text = "Archiviazione aziendale"
        Me.gpbxArchivio.Visible = False
        'btnBattezza
        Me.btnBattezza.BackColor = System.Drawing.Color.LightGray
        Me.btnBattezza.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnBattezza.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnBattezza.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.btnBattezza.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkKhaki
        Me.btnBattezza.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBattezza.Font = New System.Drawing.Font("DejaVu Serif Condensed", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBattezza.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnBattezza.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBattezza.Location = New System.Drawing.Point(40, 101)
        Me.btnBattezza.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBattezza.Name = "btnBattezza"
        Me.btnBattezza.Size = New System.Drawing.Size(194, nlblOut)
        Me.btnBattezza.TabIndex = 896
        Me.btnBattezza.Text = "BATTEZZA"
        Me.btnBattezza.UseVisualStyleBackColor = False
        'cbxClienti
        Me.cbxClienti.FormattingEnabled = True
        Me.cbxClienti.Location = New System.Drawing.Point(5, nLabelZone)
        Me.cbxClienti.Name = "cbxClienti"
        Me.cbxClienti.Size = New System.Drawing.Size(263, 26)
        Me.cbxClienti.TabIndex = 897
        'btnCLIENTI
        Me.btnCLIENTI.BackColor = System.Drawing.Color.LightGray
        Me.btnCLIENTI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnCLIENTI.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnCLIENTI.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.btnCLIENTI.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkKhaki
        Me.btnCLIENTI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCLIENTI.Font = New System.Drawing.Font("DejaVu Serif Condensed", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCLIENTI.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnCLIENTI.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCLIENTI.Location = New System.Drawing.Point(40, 23)
        Me.btnCLIENTI.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCLIENTI.Name = "btnCLIENTI"
        Me.btnCLIENTI.Size = New System.Drawing.Size(194, nlblOut)
        Me.btnCLIENTI.TabIndex = 897
        Me.btnCLIENTI.Text = "SELEZIONA CLIENTE"
        Me.btnCLIENTI.UseVisualStyleBackColor = False
        'Label240
        Me.Label240.AutoSize = True
        Me.Label240.BackColor = System.Drawing.Color.Transparent
        Me.Label240.Font = New System.Drawing.Font("DejaVu Serif Condensed", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label240.ForeColor = System.Drawing.Color.DimGray
        Me.Label240.Location = New System.Drawing.Point(198, 18)
        Me.Label240.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label240.Name = "Label240"
        Me.Label240.Size = New System.Drawing.Size(36, 18)
        Me.Label240.TabIndex = 895
        Me.Label240.Text = "PAC"
        Me.Label240.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label238
        Me.Label238.AutoSize = True
        Me.Label238.BackColor = System.Drawing.Color.Transparent
        Me.Label238.Font = New System.Drawing.Font("DejaVu Serif Condensed", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label238.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label238.Location = New System.Drawing.Point(198, 52)
        Me.Label238.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label238.Name = "Label238"
        Me.Label238.Size = New System.Drawing.Size(117, 18)
        Me.Label238.TabIndex = 894
        Me.Label238.Text = "IDENT IoT-UNB"
        Me.Label238.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'btnSendIDPACK
        Me.btnSendIDPACK.BackColor = System.Drawing.Color.LightGray
        Me.btnSendIDPACK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSendIDPACK.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnSendIDPACK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.btnSendIDPACK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkKhaki
        Me.btnSendIDPACK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSendIDPACK.Font = New System.Drawing.Font("DejaVu Serif Condensed", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendIDPACK.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnSendIDPACK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSendIDPACK.Location = New System.Drawing.Point(7, 40)
        Me.btnSendIDPACK.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSendIDPACK.Name = "btnSendIDPACK"
        Me.btnSendIDPACK.Size = New System.Drawing.Size(172, 30)
        Me.btnSendIDPACK.TabIndex = 893
        Me.btnSendIDPACK.Text = "Leggi IoT PAC CODE"
        Me.btnSendIDPACK.UseVisualStyleBackColor = False
        'btnSendIDCODE
        Me.btnSendIDCODE.BackColor = System.Drawing.Color.LightGray
        Me.btnSendIDCODE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSendIDCODE.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnSendIDCODE.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.btnSendIDCODE.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkKhaki
        Me.btnSendIDCODE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSendIDCODE.Font = New System.Drawing.Font("DejaVu Serif Condensed", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendIDCODE.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnSendIDCODE.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSendIDCODE.Location = New System.Drawing.Point(7, 5)
        Me.btnSendIDCODE.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSendIDCODE.Name = "btnSendIDCODE"
        Me.btnSendIDCODE.Size = New System.Drawing.Size(172, 30)
        Me.btnSendIDCODE.TabIndex = 892
        Me.btnSendIDCODE.Text = "Leggi IoT IDENT CODE"
        Me.btnSendIDCODE.UseVisualStyleBackColor = False
        'Label237
        Me.Label237.AutoSize = True
        Me.Label237.Font = New System.Drawing.Font("DejaVu Serif Condensed", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label237.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label237.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label237.Location = New System.Drawing.Point(198, 118)
        Me.Label237.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label237.Name = "Label237"
        Me.Label237.Size = New System.Drawing.Size(181, 15)
        Me.Label237.TabIndex = 888
        Me.Label237.Text = "N° massimo messaggi/giorno"
        Me.Label237.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblAT
        Me.lblAT.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(107, Byte), Integer))
        Me.lblAT.Font = New System.Drawing.Font("DejaVu Serif Condensed", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAT.ForeColor = System.Drawing.Color.White
        Me.lblAT.Location = New System.Drawing.Point(187, 151)
        Me.lblAT.Name = "lblAT"
        Me.lblAT.Size = New System.Drawing.Size(541, 51)
        Me.lblAT.TabIndex = 890
        Me.lblAT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'btnCloseIoT
        Me.btnCloseIoT.BackColor = System.Drawing.Color.LightGray
        Me.btnCloseIoT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnCloseIoT.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnCloseIoT.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.btnCloseIoT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkKhaki
        Me.btnCloseIoT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseIoT.Font = New System.Drawing.Font("DejaVu Serif Condensed", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseIoT.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnCloseIoT.Image = CType(resources.GetObject("btnCloseIoT.Image"), System.Drawing.Image)
        Me.btnCloseIoT.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCloseIoT.Location = New System.Drawing.Point(6, 151)
        Me.btnCloseIoT.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCloseIoT.Name = "btnCloseIoT"
        Me.btnCloseIoT.Size = New System.Drawing.Size(173, 51)
        Me.btnCloseIoT.TabIndex = 891
        Me.btnCloseIoT.Text = "Fine Test"
        Me.btnCloseIoT.UseVisualStyleBackColor = False
        'Label235
        Me.Label235.AutoSize = True
        Me.Label235.Font = New System.Drawing.Font("DejaVu Serif Condensed", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label235.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), nLabelZone)
        Me.Label235.Location = New System.Drawing.Point(198, 85)
        Me.Label235.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label235.Name = "Label235"
        Me.Label235.Size = New System.Drawing.Size(133, 18)
        Me.Label235.TabIndex = 884
        Me.Label235.Text = "Codice Contact-ID"
        Me.Label235.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label234
        Me.Label234.BackColor = System.Drawing.Color.Transparent
        Me.Label234.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label234.Font = New System.Drawing.Font("DejaVu Serif Condensed", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label234.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label234.Location = New System.Drawing.Point(6, 24)
        Me.Label234.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label234.Name = "Label234"
        Me.Label234.Size = New System.Drawing.Size(738, 105)
        Me.Label234.TabIndex = 883
        Me.Label234.Text = resources.GetString("Label234.Text")
        Me.Label234.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label206
        Me.Label206.BackColor = System.Drawing.Color.Transparent
        Me.Label206.Font = New System.Drawing.Font("DejaVu Serif Condensed", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label206.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label206.Location = New System.Drawing.Point(4, 2)
        Me.Label206.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(740, 22)
        Me.Label206.TabIndex = 882
        Me.Label206.Text = "TEST CONNESSIONE VIA MODULO RADIO IoT ULTRA NARROWBAND (Solo se presente il modulo" &
    " IoT)"
        Me.Label206.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'pnlCell
        Me.pnlCell.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pnlCell.Controls.Add(Me.DataGridView1)
        Me.pnlCell.Controls.Add(Me.pnlScan)
        Me.pnlCell.Location = New System.Drawing.Point(11, 24)
        Me.pnlCell.Name = "pnlCell"
        Me.pnlCell.Size = New System.Drawing.Size(762, 357)
        Me.pnlCell.TabIndex = 0
        'DataGridView1
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(107, Byte), Integer))
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col0, Me.col1, Me.col4, Me.col5, Me.col2, Me.col3, Me.col6})
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.Location = New System.Drawing.Point(312, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(450, 357)
        Me.DataGridView1.TabIndex = 881
        'col0
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.col0.DefaultCellStyle = DataGridViewCellStyle15
        Me.col0.HeaderText = "N."
        Me.col0.Name = "col0"
        Me.col0.ReadOnly = True
        Me.col0.Width = 44
        'col1
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.col1.DefaultCellStyle = DataGridViewCellStyle16
        Me.col1.HeaderText = "Operatore"
        Me.col1.Name = "col1"
        Me.col1.ReadOnly = True
        Me.col1.Width = 5
        'col4
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.col4.DefaultCellStyle = DataGridViewCellStyle17
        Me.col4.HeaderText = "Campo"
        Me.col4.Name = "col4"
        Me.col4.ReadOnly = True
        Me.col4.Width = 73
        'col5
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.NullValue = Nothing
        Me.col5.DefaultCellStyle = DataGridViewCellStyle18
        Me.col5.HeaderText = ""
        Me.col5.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.col5.Name = "col5"
        Me.col5.ReadOnly = True
        'col2
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.col2.DefaultCellStyle = DataGridViewCellStyle19
        Me.col2.HeaderText = "MCC"
        Me.col2.Name = "col2"
        Me.col2.ReadOnly = True
        Me.col2.Width = 59
        'col3
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.col3.DefaultCellStyle = DataGridViewCellStyle20
        Me.col3.HeaderText = "MNC"
        Me.col3.Name = "col3"
        Me.col3.ReadOnly = True
        Me.col3.Width = 58
        'col6
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.col6.DefaultCellStyle = DataGridViewCellStyle21
        Me.col6.HeaderText = "ID Cella"
        Me.col6.Name = "col6"
        Me.col6.ReadOnly = True
        Me.col6.Width = 79
        'pnlScan
        Me.pnlScan.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlScan.Controls.Add(Me.btnNewSCan)
        Me.pnlScan.Controls.Add(Me.Button12)
        Me.pnlScan.Controls.Add(Me.txtRispAT)
        Me.pnlScan.Controls.Add(Me.gpbxSpecial)
        Me.pnlScan.Controls.Add(Me.btnWT)
        Me.pnlScan.Location = New System.Drawing.Point(2, 3)
        Me.pnlScan.Name = "pnlScan"
        Me.pnlScan.Size = New System.Drawing.Size(309, 357)
        Me.pnlScan.TabIndex = 881
        Me.pnlScan.Visible = False
        'btnNewSCan
        Me.btnNewSCan.BackColor = System.Drawing.Color.LightGray
        Me.btnNewSCan.Enabled = False
        Me.btnNewSCan.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnNewSCan.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.btnNewSCan.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkKhaki
        Me.btnNewSCan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewSCan.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnNewSCan.Location = New System.Drawing.Point(104, 1)
        Me.btnNewSCan.Name = "btnNewSCan"
        Me.btnNewSCan.Size = New System.Drawing.Size(95, 26)
        Me.btnNewSCan.TabIndex = 882
        Me.btnNewSCan.Text = "SCAN rete"
        Me.btnNewSCan.UseVisualStyleBackColor = False
        Me.btnNewSCan.Visible = False
        'Button12
        Me.Button12.BackColor = System.Drawing.Color.LightGray
        Me.Button12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button12.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.Button12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateGray
        Me.Button12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkKhaki
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Button12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button12.Location = New System.Drawing.Point(207, 1)
        Me.Button12.Margin = New System.Windows.Forms.Padding(4)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(95, 26)
        Me.Button12.TabIndex = 892
        Me.Button12.Text = "Chiudi"
        Me.Button12.UseVisualStyleBackColor = False
        'txtRispAT
        Me.txtRispAT.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(107, Byte), Integer))
        Me.txtRispAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRispAT.ForeColor = System.Drawing.Color.White
        Me.txtRispAT.Location = New System.Drawing.Point(4, 29)
        Me.txtRispAT.Multiline = True
        Me.txtRispAT.Name = "txtRispAT"
        Me.txtRispAT.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRispAT.Size = New System.Drawing.Size(298, 149)
        Me.txtRispAT.TabIndex = 881
        Me.txtRispAT.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CLICK SU START 25 SECONDI CIRCA DOPO IL RESET DELLA SCHEDA"
        'btnWT
        Me.btnWT.Enabled = False
        Me.btnWT.ForeColor = System.Drawing.Color.Red
        Me.btnWT.Location = New System.Drawing.Point(3, 1)
        Me.btnWT.Name = "btnWT"
        Me.btnWT.Size = New System.Drawing.Size(95, 26)
        Me.btnWT.TabIndex = 881
        Me.btnWT.Text = "START"
        Me.btnWT.UseVisualStyleBackColor = True
        'chkUpLoadForzato
        Me.chkUpLoadForzato.AutoSize = True
        Me.chkUpLoadForzato.ForeColor = System.Drawing.Color.RoyalBlue
        Me.chkUpLoadForzato.Location = New System.Drawing.Point(8, 196)
        Me.chkUpLoadForzato.Name = "chkUpLoadForzato"
        Me.chkUpLoadForzato.Size = New System.Drawing.Size(132, 20)
        Me.chkUpLoadForzato.TabIndex = 808
        Me.chkUpLoadForzato.Text = "Modo HW Locale"
        Me.chkUpLoadForzato.UseVisualStyleBackColor = True
        Me.chkUpLoadForzato.Visible = False
        'TextBox1
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Teal
        Me.TextBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TextBox1.Location = New System.Drawing.Point(704, 29)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(23, nLabelMix)
        Me.TextBox1.TabIndex = 889
        'Label47
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label47.Location = New System.Drawing.Point(149, 144)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(40, 26)
        Me.Label47.TabIndex = 547
        Me.Label47.Text = "Durata" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[minuti]"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'GroupBox24
        Me.GroupBox24.Controls.Add(Me.rbEvents)
        Me.GroupBox24.Controls.Add(Me.rbMessage)
        Me.GroupBox24.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox24.Location = New System.Drawing.Point(152, 90)
        Me.GroupBox24.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox24.Size = New System.Drawing.Size(129, 50)
        Me.GroupBox24.TabIndex = 568
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Log"
        'rbEvents
        Me.rbEvents.AutoSize = True
        Me.rbEvents.Checked = True
        Me.rbEvents.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbEvents.ForeColor = System.Drawing.Color.MidnightBlue
        Me.rbEvents.Location = New System.Drawing.Point(8, 29)
        Me.rbEvents.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbEvents.Name = "rbEvents"
        Me.rbEvents.Size = New System.Drawing.Size(60, 17)
        Me.rbEvents.TabIndex = 556
        Me.rbEvents.TabStop = True
        Me.rbEvents.Text = "Eventi"
        Me.rbEvents.UseVisualStyleBackColor = True
        'rbMessage
        Me.rbMessage.AutoSize = True
        Me.rbMessage.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbMessage.ForeColor = System.Drawing.Color.MidnightBlue
        Me.rbMessage.Location = New System.Drawing.Point(9, 11)
        Me.rbMessage.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbMessage.Name = "rbMessage"
        Me.rbMessage.Size = New System.Drawing.Size(110, 17)
        Me.rbMessage.TabIndex = 555
        Me.rbMessage.Text = "Messaggi ID3X"
        Me.rbMessage.UseVisualStyleBackColor = True
        'lblDataTime
        Me.lblDataTime.BackColor = System.Drawing.Color.Gainsboro
        Me.lblDataTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDataTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataTime.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblDataTime.Location = New System.Drawing.Point(782, 26)
        Me.lblDataTime.Name = "lblDataTime"
        Me.lblDataTime.Size = New System.Drawing.Size(179, 21)
        Me.lblDataTime.TabIndex = 573
        Me.lblDataTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'TabControl1
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage13)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabControl1.Controls.Add(Me.TabPage15)
        Me.TabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.HotTrack = True
        Me.TabControl1.ItemSize = New System.Drawing.Size(100, 30)
        Me.TabControl1.Location = New System.Drawing.Point(186, 159)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(978, 463)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabControl1.TabIndex = 789
        Me.TabControl1.TabStop = False
        Me.TabControl1.Visible = False
        'TabPage1
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage1.Controls.Add(Me.pnlApnIp)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(970, 425)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Tag = "1"
        Me.TabPage1.Text = " RETI  E VETTORI "
        Me.TabPage1.UseVisualStyleBackColor = True
        'TabPage2
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage2.Controls.Add(Me.GroupBox10)
        Me.TabPage2.Controls.Add(Me.Label202)
        Me.TabPage2.Controls.Add(Me.Panel34)
        Me.TabPage2.Controls.Add(Me.GroupBox15)
    End Sub

End Class
