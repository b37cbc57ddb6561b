<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_TTestMatrix
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.List_Matrix = New System.Windows.Forms.DataGridView()
        CType(Me.List_Matrix, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'List_Matrix
        '
        Me.List_Matrix.AllowUserToAddRows = False
        Me.List_Matrix.AllowUserToDeleteRows = False
        Me.List_Matrix.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.List_Matrix.ColumnCount = 6
        For i As Integer = 0 To 5
            Me.List_Matrix.Columns(i).HeaderText = (i + 1).ToString
            Me.List_Matrix.Columns(i).SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Next
        Me.List_Matrix.Dock = System.Windows.Forms.DockStyle.Fill
        Me.List_Matrix.Name = "List_Matrix"
        Me.List_Matrix.ReadOnly = True
        Me.List_Matrix.RowHeadersWidth = 40
        '
        'F_TTestMatrix
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(340, 180)
        Me.Controls.Add(Me.List_Matrix)
        Me.Name = "F_TTestMatrix"
        Me.Text = "Durchgangsmatrix"
        CType(Me.List_Matrix, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents List_Matrix As System.Windows.Forms.DataGridView
End Class
