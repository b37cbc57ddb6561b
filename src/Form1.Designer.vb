<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designe möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabStart = New System.Windows.Forms.TabPage()
        Me.txtAnfangsInfo = New System.Windows.Forms.TextBox()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.tabMonConsole = New System.Windows.Forms.TabPage()
        Me.btnConsoleReset = New System.Windows.Forms.Button()
        Me.txtConsoleKopie = New System.Windows.Forms.TextBox()
        Me.txtConsoleInDecimal = New System.Windows.Forms.TextBox()
        Me.grpNeigungssensor = New System.Windows.Forms.GroupBox()
        Me.btnNeigStop = New System.Windows.Forms.Button()
        Me.btnNeigStart = New System.Windows.Forms.Button()
        Me.lblNeigMeasZ = New System.Windows.Forms.Label()
        Me.lblNeigMeasY = New System.Windows.Forms.Label()
        Me.lblNeigMeasX = New System.Windows.Forms.Label()
        Me.bgwChrono = New System.ComponentModel.BackgroundWorker()
        Me.bgwCladd = New System.ComponentModel.BackgroundWorker()
        Me.bgwSdcard = New System.ComponentModel.BackgroundWorker()
        Me.bgwDell = New System.ComponentModel.BackgroundWorker()
        Me.bgwNeig = New System.ComponentModel.BackgroundWorker()
        Me.bgwLc = New System.ComponentModel.BackgroundWorker()
        Me.bgwF = New System.ComponentModel.BackgroundWorker()
        Me.bgwSM = New System.ComponentModel.BackgroundWorker()
        Me.bgwRcled = New System.ComponentModel.BackgroundWorker()
        Me.bgwTrans = New System.ComponentModel.BackgroundWorker()
        Me.bgwDiod = New System.ComponentModel.BackgroundWorker()
        Me.bgwPuls = New System.ComponentModel.BackgroundWorker()
        Me.bgwTimer = New System.ComponentModel.BackgroundWorker()
        Me.TabControl1.SuspendLayout()
        Me.tabStart.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMonConsole.SuspendLayout()
        Me.grpNeigungssensor.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabStart)
        Me.TabControl1.Controls.Add(Me.tabMonConsole)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'tabStart
        '
        Me.tabStart.BackColor = System.Drawing.SystemColors.ControlDark
        Me.tabStart.Controls.Add(Me.txtAnfangsInfo)
        Me.tabStart.Controls.Add(Me.picLogo)
        resources.ApplyResources(Me.tabStart, "tabStart")
        Me.tabStart.Name = "tabStart"
        '
        'txtAnfangsInfo
        '
        resources.ApplyResources(Me.txtAnfangsInfo, "txtAnfangsInfo")
        Me.txtAnfangsInfo.BackColor = System.Drawing.SystemColors.Control
        Me.txtAnfangsInfo.ForeColor = System.Drawing.Color.Black
        Me.txtAnfangsInfo.Name = "txtAnfangsInfo"
        Me.txtAnfangsInfo.ReadOnly = True
        '
        'picLogo
        '
        resources.ApplyResources(Me.picLogo, "picLogo")
        Me.picLogo.Name = "picLogo"
        Me.picLogo.TabStop = False
        '
        'tabMonConsole
        '
        Me.tabMonConsole.BackColor = System.Drawing.SystemColors.ControlDark
        Me.tabMonConsole.Controls.Add(Me.btnConsoleReset)
        Me.tabMonConsole.Controls.Add(Me.txtConsoleKopie)
        Me.tabMonConsole.Controls.Add(Me.txtConsoleInDecimal)
        Me.tabMonConsole.Controls.Add(Me.grpNeigungssensor)
        resources.ApplyResources(Me.tabMonConsole, "tabMonConsole")
        Me.tabMonConsole.Name = "tabMonConsole"
        '
        'btnConsoleReset
        '
        resources.ApplyResources(Me.btnConsoleReset, "btnConsoleReset")
        Me.btnConsoleReset.Name = "btnConsoleReset"
        Me.btnConsoleReset.UseVisualStyleBackColor = True
        '
        'txtConsoleKopie
        '
        resources.ApplyResources(Me.txtConsoleKopie, "txtConsoleKopie")
        Me.txtConsoleKopie.BackColor = System.Drawing.SystemColors.Control
        Me.txtConsoleKopie.Name = "txtConsoleKopie"
        Me.txtConsoleKopie.ReadOnly = True
        '
        'txtConsoleInDecimal
        '
        resources.ApplyResources(Me.txtConsoleInDecimal, "txtConsoleInDecimal")
        Me.txtConsoleInDecimal.BackColor = System.Drawing.SystemColors.Control
        Me.txtConsoleInDecimal.Name = "txtConsoleInDecimal"
        Me.txtConsoleInDecimal.ReadOnly = True
        '
        'grpNeigungssensor
        '
        resources.ApplyResources(Me.grpNeigungssensor, "grpNeigungssensor")
        Me.grpNeigungssensor.BackColor = System.Drawing.SystemColors.ControlDark
        Me.grpNeigungssensor.Controls.Add(Me.btnNeigStop)
        Me.grpNeigungssensor.Controls.Add(Me.btnNeigStart)
        Me.grpNeigungssensor.Controls.Add(Me.lblNeigMeasZ)
        Me.grpNeigungssensor.Controls.Add(Me.lblNeigMeasY)
        Me.grpNeigungssensor.Controls.Add(Me.lblNeigMeasX)
        Me.grpNeigungssensor.Name = "grpNeigungssensor"
        Me.grpNeigungssensor.TabStop = False
        '
        'btnNeigStop
        '
        resources.ApplyResources(Me.btnNeigStop, "btnNeigStop")
        Me.btnNeigStop.BackColor = System.Drawing.SystemColors.Control
        Me.btnNeigStop.ForeColor = System.Drawing.Color.Black
        Me.btnNeigStop.Name = "btnNeigStop"
        Me.btnNeigStop.UseVisualStyleBackColor = False
        '
        'btnNeigStart
        '
        resources.ApplyResources(Me.btnNeigStart, "btnNeigStart")
        Me.btnNeigStart.BackColor = System.Drawing.SystemColors.Control
        Me.btnNeigStart.ForeColor = System.Drawing.Color.Black
        Me.btnNeigStart.Name = "btnNeigStart"
        Me.btnNeigStart.UseVisualStyleBackColor = False
        '
        'lblNeigMeasZ
        '
        resources.ApplyResources(Me.lblNeigMeasZ, "lblNeigMeasZ")
        Me.lblNeigMeasZ.BackColor = System.Drawing.SystemColors.Control
        Me.lblNeigMeasZ.Name = "lblNeigMeasZ"
        '
        'lblNeigMeasY
        '
        resources.ApplyResources(Me.lblNeigMeasY, "lblNeigMeasY")
        Me.lblNeigMeasY.BackColor = System.Drawing.SystemColors.Control
        Me.lblNeigMeasY.Name = "lblNeigMeasY"
        '
        'lblNeigMeasX
        '
        resources.ApplyResources(Me.lblNeigMeasX, "lblNeigMeasX")
        Me.lblNeigMeasX.BackColor = System.Drawing.SystemColors.Control
        Me.lblNeigMeasX.Name = "lblNeigMeasX"
        '
        'bgwChrono
        '
        Me.bgwChrono.WorkerReportsProgress = True
        '
        'bgwCladd
        '
        '
        'bgwSdcard
        '
        Me.bgwSdcard.WorkerReportsProgress = True
        '
        'bgwDell
        '
        Me.bgwDell.WorkerReportsProgress = True
        '
        'bgwNeig
        '
        Me.bgwNeig.WorkerReportsProgress = True
        '
        'bgwLc
        '
        Me.bgwLc.WorkerReportsProgress = True
        '
        'bgwF
        '
        Me.bgwF.WorkerReportsProgress = True
        '
        'bgwSM
        '
        Me.bgwSM.WorkerReportsProgress = True
        '
        'bgwRcled
        '
        '
        'bgwTrans
        '
        Me.bgwTrans.WorkerReportsProgress = True
        '
        'bgwDiod
        '
        '
        'bgwPuls
        '
        Me.bgwPuls.WorkerReportsProgress = True
        '
        'bgwTimer
        '
        Me.bgwTimer.WorkerReportsProgress = True
        '
        'Form1
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Form1"
        Me.TabControl1.ResumeLayout(False)
        Me.tabStart.ResumeLayout(False)
        Me.tabStart.PerformLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMonConsole.ResumeLayout(False)
        Me.tabMonConsole.PerformLayout()
        Me.grpNeigungssensor.ResumeLayout(False)
        Me.grpNeigungssensor.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabStart As System.Windows.Forms.TabPage
    Friend WithEvents txtAnfangsInfo As System.Windows.Forms.TextBox
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents tabMonConsole As System.Windows.Forms.TabPage
    Friend WithEvents txtConsoleKopie As System.Windows.Forms.TextBox
    Friend WithEvents txtConsoleInDecimal As System.Windows.Forms.TextBox
    Friend WithEvents btnConsoleReset As System.Windows.Forms.Button
    Friend WithEvents bgwChrono As System.ComponentModel.BackgroundWorker
    Friend WithEvents bgwCladd As System.ComponentModel.BackgroundWorker
    Friend WithEvents grpNeigungssensor As System.Windows.Forms.GroupBox
    Friend WithEvents btnNeigStop As System.Windows.Forms.Button
    Friend WithEvents btnNeigStart As System.Windows.Forms.Button
    Friend WithEvents lblNeigMeasZ As System.Windows.Forms.Label
    Friend WithEvents lblNeigMeasY As System.Windows.Forms.Label
    Friend WithEvents lblNeigMeasX As System.Windows.Forms.Label
    Friend WithEvents bgwSdcard As System.ComponentModel.BackgroundWorker
    Friend WithEvents bgwDell As System.ComponentModel.BackgroundWorker
    Friend WithEvents bgwNeig As System.ComponentModel.BackgroundWorker
    Friend WithEvents bgwLc As System.ComponentModel.BackgroundWorker
    Friend WithEvents bgwF As System.ComponentModel.BackgroundWorker
    Friend WithEvents bgwSM As System.ComponentModel.BackgroundWorker
    Friend WithEvents bgwRcled As System.ComponentModel.BackgroundWorker
    Friend WithEvents bgwTrans As System.ComponentModel.BackgroundWorker
    Friend WithEvents bgwDiod As System.ComponentModel.BackgroundWorker
    Friend WithEvents bgwPuls As System.ComponentModel.BackgroundWorker
    Public WithEvents bgwTimer As System.ComponentModel.BackgroundWorker
End Class
