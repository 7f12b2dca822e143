<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formHandleDB
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgwDB = New System.Windows.Forms.DataGridView()
        Me.btnCarica = New System.Windows.Forms.Button()
        CType(Me.dgwDB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgwDB
        '
        Me.dgwDB.AllowUserToAddRows = False
        Me.dgwDB.AllowUserToDeleteRows = False
        Me.dgwDB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgwDB.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgwDB.Location = New System.Drawing.Point(12, 12)
        Me.dgwDB.MultiSelect = False
        Me.dgwDB.Name = "dgwDB"
        Me.dgwDB.ReadOnly = True
        Me.dgwDB.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgwDB.Size = New System.Drawing.Size(600, 300)
        Me.dgwDB.TabIndex = 0
        '
        'btnCarica
        '
        Me.btnCarica.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCarica.Location = New System.Drawing.Point(512, 320)
        Me.btnCarica.Name = "btnCarica"
        Me.btnCarica.Size = New System.Drawing.Size(100, 28)
        Me.btnCarica.TabIndex = 1
        Me.btnCarica.Text = "Carica"
        Me.btnCarica.UseVisualStyleBackColor = True
        '
        'formHandleDB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 356)
        Me.Controls.Add(Me.btnCarica)
        Me.Controls.Add(Me.dgwDB)
        Me.Name = "formHandleDB"
        Me.Text = "ARCHIVIO"
        CType(Me.dgwDB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgwDB As System.Windows.Forms.DataGridView
    Friend WithEvents btnCarica As System.Windows.Forms.Button
End Class
