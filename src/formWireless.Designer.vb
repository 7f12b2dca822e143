<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class formWireless
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la routine seguente è richiesta da Progettazione Windows Form
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.dgvWireless = New System.Windows.Forms.DataGridView()
        Me.colSlot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colServe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colModello = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colID3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLink = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLinkMin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLinkAllarme = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colChild = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnClearCode = New System.Windows.Forms.Button()
        Me.btnClearRolling = New System.Windows.Forms.Button()
        Me.btnClearAll = New System.Windows.Forms.Button()
        Me.btnReload = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.dgvWireless, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvWireless
        '
        Me.dgvWireless.AllowUserToAddRows = False
        Me.dgvWireless.AllowUserToDeleteRows = False
        Me.dgvWireless.AllowUserToResizeRows = False
        Me.dgvWireless.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvWireless.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSlot, Me.colServe, Me.colTipo, Me.colModello, Me.colID, Me.colID3, Me.colLink, Me.colLinkMin, Me.colLinkAllarme, Me.colChild})
        Me.dgvWireless.Location = New System.Drawing.Point(5, 5)
        Me.dgvWireless.MultiSelect = False
        Me.dgvWireless.Name = "dgvWireless"
        Me.dgvWireless.ReadOnly = True
        Me.dgvWireless.RowHeadersVisible = False
        Me.dgvWireless.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvWireless.Size = New System.Drawing.Size(810, 480)
        Me.dgvWireless.TabIndex = 0
        '
        'colSlot
        '
        Me.colSlot.HeaderText = "N°"
        Me.colSlot.Name = "colSlot"
        Me.colSlot.ReadOnly = True
        Me.colSlot.Width = 40
        '
        'colServe
        '
        Me.colServe.HeaderText = "Assegnato a"
        Me.colServe.Name = "colServe"
        Me.colServe.ReadOnly = True
        Me.colServe.Width = 90
        '
        'colTipo
        '
        Me.colTipo.HeaderText = "Tipo"
        Me.colTipo.Name = "colTipo"
        Me.colTipo.ReadOnly = True
        Me.colTipo.Width = 90
        '
        'colModello
        '
        Me.colModello.HeaderText = "Modello"
        Me.colModello.Name = "colModello"
        Me.colModello.ReadOnly = True
        Me.colModello.Width = 120
        '
        'colID
        '
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.ReadOnly = True
        Me.colID.Width = 80
        '
        'colID3
        '
        Me.colID3.HeaderText = "ID3"
        Me.colID3.Name = "colID3"
        Me.colID3.ReadOnly = True
        Me.colID3.Width = 60
        '
        'colLink
        '
        Me.colLink.HeaderText = "Link reale"
        Me.colLink.Name = "colLink"
        Me.colLink.ReadOnly = True
        Me.colLink.Width = 75
        '
        'colLinkMin
        '
        Me.colLinkMin.HeaderText = "Link minimo"
        Me.colLinkMin.Name = "colLinkMin"
        Me.colLinkMin.ReadOnly = True
        Me.colLinkMin.Width = 75
        '
        'colLinkAllarme
        '
        Me.colLinkAllarme.HeaderText = "Link allarme"
        Me.colLinkAllarme.Name = "colLinkAllarme"
        Me.colLinkAllarme.ReadOnly = True
        Me.colLinkAllarme.Width = 75
        '
        'colChild
        '
        Me.colChild.HeaderText = "ChildTurnOn"
        Me.colChild.Name = "colChild"
        Me.colChild.ReadOnly = True
        Me.colChild.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'btnClearCode
        '
        Me.btnClearCode.Location = New System.Drawing.Point(5, 492)
        Me.btnClearCode.Name = "btnClearCode"
        Me.btnClearCode.Size = New System.Drawing.Size(150, 30)
        Me.btnClearCode.TabIndex = 1
        Me.btnClearCode.Text = "Cancella dispositivo"
        Me.ToolTip1.SetToolTip(Me.btnClearCode, "Cancella dalla periferica il dispositivo selezionato")
        Me.btnClearCode.UseVisualStyleBackColor = True
        '
        'btnClearRolling
        '
        Me.btnClearRolling.Location = New System.Drawing.Point(160, 492)
        Me.btnClearRolling.Name = "btnClearRolling"
        Me.btnClearRolling.Size = New System.Drawing.Size(150, 30)
        Me.btnClearRolling.TabIndex = 2
        Me.btnClearRolling.Text = "Cancella rolling code"
        Me.btnClearRolling.UseVisualStyleBackColor = True
        '
        'btnClearAll
        '
        Me.btnClearAll.Location = New System.Drawing.Point(315, 492)
        Me.btnClearAll.Name = "btnClearAll"
        Me.btnClearAll.Size = New System.Drawing.Size(150, 30)
        Me.btnClearAll.TabIndex = 3
        Me.btnClearAll.Text = "Cancella tutti"
        Me.ToolTip1.SetToolTip(Me.btnClearAll, "Cancella dalla periferica tutti i dispositivi wireless")
        Me.btnClearAll.UseVisualStyleBackColor = True
        '
        'btnReload
        '
        Me.btnReload.Location = New System.Drawing.Point(470, 492)
        Me.btnReload.Name = "btnReload"
        Me.btnReload.Size = New System.Drawing.Size(150, 30)
        Me.btnReload.TabIndex = 4
        Me.btnReload.Text = "Rileggi"
        Me.ToolTip1.SetToolTip(Me.btnReload, "Rilegge i parametri dalla periferica")
        Me.btnReload.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(715, 492)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 30)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Chiudi"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'formWireless
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(820, 527)
        Me.Controls.Add(Me.dgvWireless)
        Me.Controls.Add(Me.btnClearCode)
        Me.Controls.Add(Me.btnClearRolling)
        Me.Controls.Add(Me.btnClearAll)
        Me.Controls.Add(Me.btnReload)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "formWireless"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "DISPOSITIVI WIRELESS"
        CType(Me.dgvWireless, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgvWireless As System.Windows.Forms.DataGridView
    Friend WithEvents colSlot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colServe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colModello As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colID3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLink As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLinkMin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLinkAllarme As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colChild As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnClearCode As System.Windows.Forms.Button
    Friend WithEvents btnClearRolling As System.Windows.Forms.Button
    Friend WithEvents btnClearAll As System.Windows.Forms.Button
    Friend WithEvents btnReload As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
