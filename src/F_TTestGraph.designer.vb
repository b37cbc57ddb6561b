<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_TTestGraph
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

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.P_Graph1 = New System.Windows.Forms.PictureBox
        Me.P_Graph2 = New System.Windows.Forms.PictureBox
        Me.L_Y1 = New System.Windows.Forms.Label
        Me.L_X2 = New System.Windows.Forms.Label
        Me.L_Y2 = New System.Windows.Forms.Label
        Me.L_X1 = New System.Windows.Forms.Label
        Me.T_X1 = New System.Windows.Forms.TextBox
        Me.T_Y1 = New System.Windows.Forms.TextBox
        Me.T_Y2 = New System.Windows.Forms.TextBox
        Me.T_X2 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.L_Y1e = New System.Windows.Forms.Label
        Me.L_X2e = New System.Windows.Forms.Label
        Me.L_X1e = New System.Windows.Forms.Label
        Me.L_Y2e = New System.Windows.Forms.Label
        CType(Me.P_Graph1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P_Graph2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'P_Graph1
        '
        Me.P_Graph1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P_Graph1.Location = New System.Drawing.Point(77, 15)
        Me.P_Graph1.Name = "P_Graph1"
        Me.P_Graph1.Size = New System.Drawing.Size(155, 133)
        Me.P_Graph1.TabIndex = 0
        Me.P_Graph1.TabStop = False
        '
        'P_Graph2
        '
        Me.P_Graph2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P_Graph2.Location = New System.Drawing.Point(314, 15)
        Me.P_Graph2.Name = "P_Graph2"
        Me.P_Graph2.Size = New System.Drawing.Size(155, 133)
        Me.P_Graph2.TabIndex = 1
        Me.P_Graph2.TabStop = False
        '
        'L_Y1
        '
        Me.L_Y1.Location = New System.Drawing.Point(32, 15)
        Me.L_Y1.Name = "L_Y1"
        Me.L_Y1.Size = New System.Drawing.Size(39, 13)
        Me.L_Y1.TabIndex = 2
        Me.L_Y1.Text = "Label1"
        Me.L_Y1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_X2
        '
        Me.L_X2.Location = New System.Drawing.Point(430, 151)
        Me.L_X2.Name = "L_X2"
        Me.L_X2.Size = New System.Drawing.Size(39, 13)
        Me.L_X2.TabIndex = 3
        Me.L_X2.Text = "Label2"
        Me.L_X2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_Y2
        '
        Me.L_Y2.Location = New System.Drawing.Point(269, 15)
        Me.L_Y2.Name = "L_Y2"
        Me.L_Y2.Size = New System.Drawing.Size(39, 13)
        Me.L_Y2.TabIndex = 4
        Me.L_Y2.Text = "Label3"
        Me.L_Y2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_X1
        '
        Me.L_X1.Location = New System.Drawing.Point(193, 151)
        Me.L_X1.Name = "L_X1"
        Me.L_X1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_X1.Size = New System.Drawing.Size(39, 13)
        Me.L_X1.TabIndex = 5
        Me.L_X1.Text = "Label4"
        Me.L_X1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'T_X1
        '
        Me.T_X1.Location = New System.Drawing.Point(128, 151)
        Me.T_X1.Name = "T_X1"
        Me.T_X1.Size = New System.Drawing.Size(42, 20)
        Me.T_X1.TabIndex = 6
        Me.T_X1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'T_Y1
        '
        Me.T_Y1.Location = New System.Drawing.Point(12, 75)
        Me.T_Y1.Name = "T_Y1"
        Me.T_Y1.Size = New System.Drawing.Size(43, 20)
        Me.T_Y1.TabIndex = 7
        Me.T_Y1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'T_Y2
        '
        Me.T_Y2.Location = New System.Drawing.Point(249, 75)
        Me.T_Y2.Name = "T_Y2"
        Me.T_Y2.Size = New System.Drawing.Size(42, 20)
        Me.T_Y2.TabIndex = 8
        Me.T_Y2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'T_X2
        '
        Me.T_X2.Location = New System.Drawing.Point(365, 151)
        Me.T_X2.Name = "T_X2"
        Me.T_X2.Size = New System.Drawing.Size(40, 20)
        Me.T_X2.TabIndex = 9
        Me.T_X2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(152, 181)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(209, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Alle angezeigten Werte sind Absolutwerte !"
        '
        'L_Y1e
        '
        Me.L_Y1e.Location = New System.Drawing.Point(51, 78)
        Me.L_Y1e.Name = "L_Y1e"
        Me.L_Y1e.Size = New System.Drawing.Size(26, 20)
        Me.L_Y1e.TabIndex = 14
        Me.L_Y1e.Text = "Label1"
        '
        'L_X2e
        '
        Me.L_X2e.Location = New System.Drawing.Point(404, 154)
        Me.L_X2e.Name = "L_X2e"
        Me.L_X2e.Size = New System.Drawing.Size(28, 20)
        Me.L_X2e.TabIndex = 15
        Me.L_X2e.Text = "Label1"
        '
        'L_X1e
        '
        Me.L_X1e.Location = New System.Drawing.Point(167, 154)
        Me.L_X1e.Name = "L_X1e"
        Me.L_X1e.Size = New System.Drawing.Size(27, 20)
        Me.L_X1e.TabIndex = 16
        Me.L_X1e.Text = "Label1"
        '
        'L_Y2e
        '
        Me.L_Y2e.Location = New System.Drawing.Point(288, 78)
        Me.L_Y2e.Name = "L_Y2e"
        Me.L_Y2e.Size = New System.Drawing.Size(26, 20)
        Me.L_Y2e.TabIndex = 17
        Me.L_Y2e.Text = "Label1"
        '
        'F_TTestGraph
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(477, 203)
        Me.Controls.Add(Me.L_Y2e)
        Me.Controls.Add(Me.L_X1e)
        Me.Controls.Add(Me.L_X2e)
        Me.Controls.Add(Me.L_Y1e)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.T_X2)
        Me.Controls.Add(Me.T_Y2)
        Me.Controls.Add(Me.T_Y1)
        Me.Controls.Add(Me.T_X1)
        Me.Controls.Add(Me.L_X1)
        Me.Controls.Add(Me.L_Y2)
        Me.Controls.Add(Me.L_X2)
        Me.Controls.Add(Me.L_Y1)
        Me.Controls.Add(Me.P_Graph2)
        Me.Controls.Add(Me.P_Graph1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "F_TTestGraph"
        Me.ShowIcon = False
        Me.Text = "Messgrafiken"
        CType(Me.P_Graph1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P_Graph2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents P_Graph1 As System.Windows.Forms.PictureBox
    Friend WithEvents P_Graph2 As System.Windows.Forms.PictureBox
    Friend WithEvents L_Y1 As System.Windows.Forms.Label
    Friend WithEvents L_X2 As System.Windows.Forms.Label
    Friend WithEvents L_Y2 As System.Windows.Forms.Label
    Friend WithEvents L_X1 As System.Windows.Forms.Label
    Friend WithEvents T_X1 As System.Windows.Forms.TextBox
    Friend WithEvents T_Y1 As System.Windows.Forms.TextBox
    Friend WithEvents T_Y2 As System.Windows.Forms.TextBox
    Friend WithEvents T_X2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents L_Y1e As System.Windows.Forms.Label
    Friend WithEvents L_X2e As System.Windows.Forms.Label
    Friend WithEvents L_X1e As System.Windows.Forms.Label
    Friend WithEvents L_Y2e As System.Windows.Forms.Label
End Class
