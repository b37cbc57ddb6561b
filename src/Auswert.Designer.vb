<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Auswert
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
        Me.B_Clear = New System.Windows.Forms.Button()
        Me.B_Save = New System.Windows.Forms.Button()
        Me.B_Hide = New System.Windows.Forms.Button()
        Me.L_Auswert = New System.Windows.Forms.DataGridView()
        Me.D_FileSave = New System.Windows.Forms.SaveFileDialog()
        Me.Wert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Anz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nrs = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.L_Auswert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'B_Clear
        '
        Me.B_Clear.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.B_Clear.Location = New System.Drawing.Point(118, 291)
        Me.B_Clear.Name = "B_Clear"
        Me.B_Clear.Size = New System.Drawing.Size(54, 26)
        Me.B_Clear.TabIndex = 11
        Me.B_Clear.Text = "Clear"
        Me.B_Clear.UseVisualStyleBackColor = True
        '
        'B_Save
        '
        Me.B_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_Save.Location = New System.Drawing.Point(230, 291)
        Me.B_Save.Name = "B_Save"
        Me.B_Save.Size = New System.Drawing.Size(47, 26)
        Me.B_Save.TabIndex = 8
        Me.B_Save.Text = "Save"
        Me.B_Save.UseVisualStyleBackColor = True
        '
        'B_Hide
        '
        Me.B_Hide.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_Hide.Location = New System.Drawing.Point(6, 291)
        Me.B_Hide.Name = "B_Hide"
        Me.B_Hide.Size = New System.Drawing.Size(55, 26)
        Me.B_Hide.TabIndex = 7
        Me.B_Hide.Text = "Hide"
        Me.B_Hide.UseVisualStyleBackColor = True
        '
        'L_Auswert
        '
        Me.L_Auswert.AllowUserToAddRows = False
        Me.L_Auswert.AllowUserToDeleteRows = False
        Me.L_Auswert.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Auswert.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.L_Auswert.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.L_Auswert.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Wert, Me.Anz, Me.Nrs})
        Me.L_Auswert.Location = New System.Drawing.Point(5, 6)
        Me.L_Auswert.Name = "L_Auswert"
        Me.L_Auswert.ReadOnly = True
        Me.L_Auswert.RowHeadersVisible = False
        Me.L_Auswert.RowTemplate.Height = 18
        Me.L_Auswert.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.L_Auswert.Size = New System.Drawing.Size(272, 279)
        Me.L_Auswert.TabIndex = 6
        '
        'Wert
        '
        Me.Wert.FillWeight = 1.0!
        Me.Wert.HeaderText = "Std-Wert"
        Me.Wert.MaxInputLength = 100
        Me.Wert.MinimumWidth = 55
        Me.Wert.Name = "Wert"
        Me.Wert.ReadOnly = True
        '
        'Anz
        '
        Me.Anz.FillWeight = 0.727949!
        Me.Anz.HeaderText = "Anzahl"
        Me.Anz.MaxInputLength = 100
        Me.Anz.MinimumWidth = 50
        Me.Anz.Name = "Anz"
        Me.Anz.ReadOnly = True
        '
        'Nrs
        '
        Me.Nrs.FillWeight = 72.79489!
        Me.Nrs.HeaderText = "Nummern"
        Me.Nrs.MaxInputLength = 32000
        Me.Nrs.MinimumWidth = 60
        Me.Nrs.Name = "Nrs"
        Me.Nrs.ReadOnly = True
        '
        'Auswert
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(280, 323)
        Me.Controls.Add(Me.B_Clear)
        Me.Controls.Add(Me.B_Save)
        Me.Controls.Add(Me.B_Hide)
        Me.Controls.Add(Me.L_Auswert)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "Auswert"
        Me.ShowInTaskbar = False
        Me.Text = "Protokoll Auswertung"
        CType(Me.L_Auswert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents B_Clear As System.Windows.Forms.Button
    Friend WithEvents B_Save As System.Windows.Forms.Button
    Friend WithEvents B_Hide As System.Windows.Forms.Button
    Friend WithEvents L_Auswert As System.Windows.Forms.DataGridView
    Friend WithEvents D_FileSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Wert As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Anz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nrs As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
