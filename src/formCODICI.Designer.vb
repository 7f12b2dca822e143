<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formCODICI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formCODICI))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnReadCode = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.lbl_Warning = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "CID1.jpg")
        Me.ImageList1.Images.SetKeyName(1, "CID2.jpg")
        Me.ImageList1.Images.SetKeyName(2, "CID3.jpg")
        Me.ImageList1.Images.SetKeyName(3, "CID4.jpg")
        Me.ImageList1.Images.SetKeyName(4, "CID5.jpg")
        Me.ImageList1.Images.SetKeyName(5, "CID6.jpg")
        '
        'btnReadCode
        '
        Me.btnReadCode.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnReadCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReadCode.ForeColor = System.Drawing.Color.Black
        Me.btnReadCode.Location = New System.Drawing.Point(533, 142)
        Me.btnReadCode.Name = "btnReadCode"
        Me.btnReadCode.Size = New System.Drawing.Size(287, 35)
        Me.btnReadCode.TabIndex = 813
        Me.btnReadCode.Text = "Leggi lista codici"
        Me.btnReadCode.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(2, 4)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(503, 499)
        Me.TextBox1.TabIndex = 814
        '
        'lbl_Warning
        '
        Me.lbl_Warning.BackColor = System.Drawing.Color.PowderBlue
        Me.lbl_Warning.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Warning.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Warning.ForeColor = System.Drawing.Color.Black
        Me.lbl_Warning.Location = New System.Drawing.Point(2, 506)
        Me.lbl_Warning.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Warning.Name = "lbl_Warning"
        Me.lbl_Warning.Size = New System.Drawing.Size(502, 25)
        Me.lbl_Warning.TabIndex = 815
        Me.lbl_Warning.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'formCODICI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(107, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(507, 535)
        Me.Controls.Add(Me.lbl_Warning)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.btnReadCode)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "formCODICI"
        Me.Text = "CODICI CONTACT ID"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents btnReadCode As Button
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents lbl_Warning As Label
End Class
