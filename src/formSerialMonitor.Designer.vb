<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formSerialMonitor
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
        Me.components = New System.ComponentModel.Container()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.chkBold = New System.Windows.Forms.CheckBox()
        Me.btnRestoreFont = New System.Windows.Forms.Button()
        Me.btnMinus = New System.Windows.Forms.Button()
        Me.labelFont = New System.Windows.Forms.Label()
        Me.btnPlus = New System.Windows.Forms.Button()
        Me.chkLock = New System.Windows.Forms.CheckBox()
        Me.chkHex = New System.Windows.Forms.CheckBox()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.txtMsgSnd = New System.Windows.Forms.TextBox()
        Me.rtbMonitor = New System.Windows.Forms.RichTextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtValEncoding = New System.Windows.Forms.TextBox()
        Me.btnSetEncode = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.chkCrLf = New System.Windows.Forms.CheckBox()
        Me.chkPos = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.StatusStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 466)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 10, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(524, 27)
        Me.StatusStrip1.TabIndex = 48
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.AutoSize = False
        Me.ToolStripStatusLabel1.Margin = New System.Windows.Forms.Padding(20, 3, 0, 2)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(500, 22)
        '
        'chkBold
        '
        Me.chkBold.AutoSize = True
        Me.chkBold.Location = New System.Drawing.Point(132, 10)
        Me.chkBold.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBold.Name = "chkBold"
        Me.chkBold.Size = New System.Drawing.Size(47, 17)
        Me.chkBold.TabIndex = 47
        Me.chkBold.Text = "Bold"
        Me.chkBold.UseVisualStyleBackColor = True
        '
        'btnRestoreFont
        '
        Me.btnRestoreFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRestoreFont.Location = New System.Drawing.Point(101, 8)
        Me.btnRestoreFont.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRestoreFont.Name = "btnRestoreFont"
        Me.btnRestoreFont.Size = New System.Drawing.Size(25, 22)
        Me.btnRestoreFont.TabIndex = 46
        Me.btnRestoreFont.Text = "!"
        Me.btnRestoreFont.UseVisualStyleBackColor = True
        '
        'btnMinus
        '
        Me.btnMinus.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinus.Location = New System.Drawing.Point(72, 8)
        Me.btnMinus.Margin = New System.Windows.Forms.Padding(2)
        Me.btnMinus.Name = "btnMinus"
        Me.btnMinus.Size = New System.Drawing.Size(25, 22)
        Me.btnMinus.TabIndex = 44
        Me.btnMinus.Text = "-"
        Me.btnMinus.UseVisualStyleBackColor = True
        '
        'labelFont
        '
        Me.labelFont.AutoSize = True
        Me.labelFont.Location = New System.Drawing.Point(3, 13)
        Me.labelFont.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labelFont.Name = "labelFont"
        Me.labelFont.Size = New System.Drawing.Size(34, 13)
        Me.labelFont.TabIndex = 45
        Me.labelFont.Text = "Zoom"
        '
        'btnPlus
        '
        Me.btnPlus.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlus.Location = New System.Drawing.Point(43, 8)
        Me.btnPlus.Margin = New System.Windows.Forms.Padding(2)
        Me.btnPlus.Name = "btnPlus"
        Me.btnPlus.Size = New System.Drawing.Size(25, 22)
        Me.btnPlus.TabIndex = 43
        Me.btnPlus.Text = "+"
        Me.btnPlus.UseVisualStyleBackColor = True
        '
        'chkLock
        '
        Me.chkLock.AutoSize = True
        Me.chkLock.Enabled = False
        Me.chkLock.Location = New System.Drawing.Point(183, 11)
        Me.chkLock.Margin = New System.Windows.Forms.Padding(2)
        Me.chkLock.Name = "chkLock"
        Me.chkLock.Size = New System.Drawing.Size(50, 17)
        Me.chkLock.TabIndex = 42
        Me.chkLock.Text = "Lock"
        Me.chkLock.UseVisualStyleBackColor = True
        '
        'chkHex
        '
        Me.chkHex.AutoSize = True
        Me.chkHex.Checked = True
        Me.chkHex.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHex.Location = New System.Drawing.Point(242, 10)
        Me.chkHex.Margin = New System.Windows.Forms.Padding(2)
        Me.chkHex.Name = "chkHex"
        Me.chkHex.Size = New System.Drawing.Size(45, 17)
        Me.chkHex.TabIndex = 41
        Me.chkHex.Text = "Hex"
        Me.chkHex.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Location = New System.Drawing.Point(468, 6)
        Me.btnClear.Margin = New System.Windows.Forms.Padding(2)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(51, 27)
        Me.btnClear.TabIndex = 40
        Me.btnClear.Text = "Clr"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnSend
        '
        Me.btnSend.Location = New System.Drawing.Point(10, 49)
        Me.btnSend.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(44, 22)
        Me.btnSend.TabIndex = 39
        Me.btnSend.Text = "Snd"
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'txtMsgSnd
        '
        Me.txtMsgSnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMsgSnd.Location = New System.Drawing.Point(58, 50)
        Me.txtMsgSnd.Margin = New System.Windows.Forms.Padding(2)
        Me.txtMsgSnd.Name = "txtMsgSnd"
        Me.txtMsgSnd.Size = New System.Drawing.Size(185, 21)
        Me.txtMsgSnd.TabIndex = 38
        '
        'rtbMonitor
        '
        Me.rtbMonitor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtbMonitor.BackColor = System.Drawing.Color.White
        Me.rtbMonitor.ContextMenuStrip = Me.ContextMenuStrip1
        Me.rtbMonitor.Font = New System.Drawing.Font("Lucida Console", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbMonitor.Location = New System.Drawing.Point(6, 76)
        Me.rtbMonitor.MaxLength = 10000
        Me.rtbMonitor.Name = "rtbMonitor"
        Me.rtbMonitor.Size = New System.Drawing.Size(513, 387)
        Me.rtbMonitor.TabIndex = 36
        Me.rtbMonitor.Text = ""
        Me.rtbMonitor.WordWrap = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCut, Me.mnuCopy, Me.mnuPaste})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(103, 70)
        '
        'mnuCut
        '
        Me.mnuCut.Name = "mnuCut"
        Me.mnuCut.Size = New System.Drawing.Size(102, 22)
        Me.mnuCut.Text = "Cut"
        '
        'mnuCopy
        '
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.Size = New System.Drawing.Size(102, 22)
        Me.mnuCopy.Text = "Copy"
        '
        'mnuPaste
        '
        Me.mnuPaste.Name = "mnuPaste"
        Me.mnuPaste.Size = New System.Drawing.Size(102, 22)
        Me.mnuPaste.Text = "Past"
        '
        'txtValEncoding
        '
        Me.txtValEncoding.Location = New System.Drawing.Point(317, 51)
        Me.txtValEncoding.Margin = New System.Windows.Forms.Padding(2)
        Me.txtValEncoding.Name = "txtValEncoding"
        Me.txtValEncoding.Size = New System.Drawing.Size(44, 20)
        Me.txtValEncoding.TabIndex = 49
        Me.txtValEncoding.Text = "437"
        Me.txtValEncoding.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnSetEncode
        '
        Me.btnSetEncode.Location = New System.Drawing.Point(250, 49)
        Me.btnSetEncode.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSetEncode.Name = "btnSetEncode"
        Me.btnSetEncode.Size = New System.Drawing.Size(58, 22)
        Me.btnSetEncode.TabIndex = 51
        Me.btnSetEncode.Text = "Set Enc"
        Me.btnSetEncode.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(242, 25)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox1.TabIndex = 52
        Me.CheckBox1.Text = "RdOnly"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'chkCrLf
        '
        Me.chkCrLf.AutoSize = True
        Me.chkCrLf.Checked = True
        Me.chkCrLf.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCrLf.Location = New System.Drawing.Point(132, 25)
        Me.chkCrLf.Margin = New System.Windows.Forms.Padding(2)
        Me.chkCrLf.Name = "chkCrLf"
        Me.chkCrLf.Size = New System.Drawing.Size(67, 17)
        Me.chkCrLf.TabIndex = 53
        Me.chkCrLf.Text = "Add CrLf"
        Me.chkCrLf.UseVisualStyleBackColor = True
        '
        'chkPos
        '
        Me.chkPos.AutoSize = True
        Me.chkPos.Location = New System.Drawing.Point(8, 39)
        Me.chkPos.Name = "chkPos"
        Me.chkPos.Size = New System.Drawing.Size(15, 14)
        Me.chkPos.TabIndex = 54
        Me.chkPos.UseVisualStyleBackColor = True
        Me.chkPos.Visible = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(317, 10)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(78, 17)
        Me.CheckBox2.TabIndex = 41
        Me.CheckBox2.Text = "WordWrap"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'formSerialMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(524, 493)
        Me.Controls.Add(Me.chkPos)
        Me.Controls.Add(Me.txtMsgSnd)
        Me.Controls.Add(Me.txtValEncoding)
        Me.Controls.Add(Me.btnSetEncode)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.chkCrLf)
        Me.Controls.Add(Me.btnRestoreFont)
        Me.Controls.Add(Me.chkBold)
        Me.Controls.Add(Me.btnMinus)
        Me.Controls.Add(Me.labelFont)
        Me.Controls.Add(Me.btnPlus)
        Me.Controls.Add(Me.chkLock)
        Me.Controls.Add(Me.rtbMonitor)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.chkHex)
        Me.Controls.Add(Me.btnClear)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "formSerialMonitor"
        Me.Text = "Log Connessioni"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents chkBold As CheckBox
    Friend WithEvents btnRestoreFont As Button
    Friend WithEvents btnMinus As Button
    Friend WithEvents labelFont As Label
    Friend WithEvents btnPlus As Button
    Friend WithEvents chkLock As CheckBox
    Friend WithEvents chkHex As CheckBox
    Friend WithEvents btnClear As Button
    Friend WithEvents btnSend As Button
    Friend WithEvents txtMsgSnd As TextBox
    Friend WithEvents rtbMonitor As RichTextBox
    Friend WithEvents txtValEncoding As TextBox
    Friend WithEvents btnSetEncode As Button
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents mnuCut As ToolStripMenuItem
    Friend WithEvents mnuCopy As ToolStripMenuItem
    Friend WithEvents mnuPaste As ToolStripMenuItem
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents chkCrLf As CheckBox
    Friend WithEvents chkPos As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
End Class
