<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Protokoll
    Inherits System.Windows.Forms.Form

    'Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Protokoll))
        Me.Prot_Liste = New System.Windows.Forms.DataGridView
        Me.B_Hide = New System.Windows.Forms.Button
        Me.B_Save = New System.Windows.Forms.Button
        Me.D_FileSave = New System.Windows.Forms.SaveFileDialog
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.R_MessEnd = New System.Windows.Forms.RadioButton
        Me.R_NeuMess = New System.Windows.Forms.RadioButton
        Me.B_NeuMess = New System.Windows.Forms.Button
        Me.B_Clear = New System.Windows.Forms.Button
        Me.Nr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Typ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Wert = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Roh = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.Prot_Liste, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Prot_Liste
        '
        Me.Prot_Liste.AllowUserToAddRows = False
        Me.Prot_Liste.AllowUserToDeleteRows = False
        Me.Prot_Liste.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Prot_Liste.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Prot_Liste.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Prot_Liste.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nr, Me.Typ, Me.Wert, Me.Roh})
        Me.Prot_Liste.Location = New System.Drawing.Point(12, 12)
        Me.Prot_Liste.Name = "Prot_Liste"
        Me.Prot_Liste.ReadOnly = True
        Me.Prot_Liste.RowHeadersVisible = False
        Me.Prot_Liste.RowTemplate.Height = 18
        Me.Prot_Liste.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Prot_Liste.Size = New System.Drawing.Size(236, 201)
        Me.Prot_Liste.TabIndex = 0
        '
        'B_Hide
        '
        Me.B_Hide.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_Hide.Location = New System.Drawing.Point(12, 258)
        Me.B_Hide.Name = "B_Hide"
        Me.B_Hide.Size = New System.Drawing.Size(55, 26)
        Me.B_Hide.TabIndex = 1
        Me.B_Hide.Text = "Auswert"
        Me.B_Hide.UseVisualStyleBackColor = True
        '
        'B_Save
        '
        Me.B_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_Save.Location = New System.Drawing.Point(201, 258)
        Me.B_Save.Name = "B_Save"
        Me.B_Save.Size = New System.Drawing.Size(47, 26)
        Me.B_Save.TabIndex = 2
        Me.B_Save.Text = "Save"
        Me.B_Save.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.R_MessEnd)
        Me.GroupBox1.Controls.Add(Me.R_NeuMess)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 219)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(236, 34)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Warte aktuell auf:"
        '
        'R_MessEnd
        '
        Me.R_MessEnd.AutoSize = True
        Me.R_MessEnd.Location = New System.Drawing.Point(116, 15)
        Me.R_MessEnd.Name = "R_MessEnd"
        Me.R_MessEnd.Size = New System.Drawing.Size(114, 17)
        Me.R_MessEnd.TabIndex = 1
        Me.R_MessEnd.Text = "Ende der Messung"
        Me.R_MessEnd.UseVisualStyleBackColor = True
        '
        'R_NeuMess
        '
        Me.R_NeuMess.AutoSize = True
        Me.R_NeuMess.Checked = True
        Me.R_NeuMess.Location = New System.Drawing.Point(6, 15)
        Me.R_NeuMess.Name = "R_NeuMess"
        Me.R_NeuMess.Size = New System.Drawing.Size(87, 17)
        Me.R_NeuMess.TabIndex = 0
        Me.R_NeuMess.TabStop = True
        Me.R_NeuMess.Text = "Neumessung"
        Me.R_NeuMess.UseVisualStyleBackColor = True
        '
        'B_NeuMess
        '
        Me.B_NeuMess.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_NeuMess.Location = New System.Drawing.Point(73, 258)
        Me.B_NeuMess.Name = "B_NeuMess"
        Me.B_NeuMess.Size = New System.Drawing.Size(62, 26)
        Me.B_NeuMess.TabIndex = 4
        Me.B_NeuMess.Text = "Neumess"
        Me.B_NeuMess.UseVisualStyleBackColor = True
        '
        'B_Clear
        '
        Me.B_Clear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_Clear.Location = New System.Drawing.Point(141, 258)
        Me.B_Clear.Name = "B_Clear"
        Me.B_Clear.Size = New System.Drawing.Size(54, 26)
        Me.B_Clear.TabIndex = 5
        Me.B_Clear.Text = "Clear"
        Me.B_Clear.UseVisualStyleBackColor = True
        '
        'Nr
        '
        Me.Nr.FillWeight = 10.0!
        Me.Nr.HeaderText = "Nr"
        Me.Nr.MaxInputLength = 1000
        Me.Nr.MinimumWidth = 30
        Me.Nr.Name = "Nr"
        Me.Nr.ReadOnly = True
        '
        'Typ
        '
        Me.Typ.FillWeight = 20.0!
        Me.Typ.HeaderText = "Messwert"
        Me.Typ.MaxInputLength = 100
        Me.Typ.MinimumWidth = 60
        Me.Typ.Name = "Typ"
        Me.Typ.ReadOnly = True
        '
        'Wert
        '
        Me.Wert.FillWeight = 20.0!
        Me.Wert.HeaderText = "Std-Wert"
        Me.Wert.MaxInputLength = 50
        Me.Wert.MinimumWidth = 60
        Me.Wert.Name = "Wert"
        Me.Wert.ReadOnly = True
        '
        'Roh
        '
        Me.Roh.FillWeight = 20.0!
        Me.Roh.HeaderText = "Rohwert"
        Me.Roh.MinimumWidth = 40
        Me.Roh.Name = "Roh"
        Me.Roh.ReadOnly = True
        '
        'Protokoll
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(260, 290)
        Me.Controls.Add(Me.B_Clear)
        Me.Controls.Add(Me.B_NeuMess)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.B_Save)
        Me.Controls.Add(Me.B_Hide)
        Me.Controls.Add(Me.Prot_Liste)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(268, 250)
        Me.Name = "Protokoll"
        Me.Text = "PIC-Max Protokoll"
        CType(Me.Prot_Liste, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Prot_Liste As System.Windows.Forms.DataGridView
    Friend WithEvents B_Hide As System.Windows.Forms.Button
    Friend WithEvents B_Save As System.Windows.Forms.Button
    Friend WithEvents D_FileSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents R_MessEnd As System.Windows.Forms.RadioButton
    Friend WithEvents R_NeuMess As System.Windows.Forms.RadioButton
    Friend WithEvents B_NeuMess As System.Windows.Forms.Button
    Friend WithEvents B_Clear As System.Windows.Forms.Button
    Friend WithEvents Nr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Typ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Wert As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Roh As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
