Partial Class Mainform
    Inherits System.Windows.Forms.Form

    'NOTE: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Mainform))
        Me.B_Connect = New System.Windows.Forms.Button()
        Me.ComboCOMPorts = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.T_File = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TabTool = New System.Windows.Forms.TabControl()
        Me.T_SDKarte = New System.Windows.Forms.TabPage()
        Me.B_SDExec = New System.Windows.Forms.Button()
        Me.L_SDCSD = New System.Windows.Forms.Label()
        Me.T_SDCSD = New System.Windows.Forms.TextBox()
        Me.L_SDClust = New System.Windows.Forms.Label()
        Me.N_SDClust = New System.Windows.Forms.NumericUpDown()
        Me.C_SDKarte = New System.Windows.Forms.ComboBox()
        Me.L_SDKarte = New System.Windows.Forms.Label()
        Me.T_I2C = New System.Windows.Forms.TabPage()
        Me.B_I2CExec = New System.Windows.Forms.Button()
        Me.N_I2CDt = New System.Windows.Forms.NumericUpDown()
        Me.L_I2CD = New System.Windows.Forms.Label()
        Me.C_I2C = New System.Windows.Forms.ComboBox()
        Me.L_I2C = New System.Windows.Forms.Label()
        Me.L_I2CC = New System.Windows.Forms.Label()
        Me.L_I2CA = New System.Windows.Forms.Label()
        Me.N_I2CCt = New System.Windows.Forms.NumericUpDown()
        Me.N_I2CAd = New System.Windows.Forms.NumericUpDown()
        Me.T_Dell = New System.Windows.Forms.TabPage()
        Me.B_DellExec = New System.Windows.Forms.Button()
        Me.L_Dell = New System.Windows.Forms.Label()
        Me.C_Dell = New System.Windows.Forms.ComboBox()
        Me.T_Freq = New System.Windows.Forms.TabPage()
        Me.B_FStart = New System.Windows.Forms.Button()
        Me.L_F = New System.Windows.Forms.Label()
        Me.L_FEinh = New System.Windows.Forms.Label()
        Me.L_FWert = New System.Windows.Forms.Label()
        Me.T_LC = New System.Windows.Forms.TabPage()
        Me.Ck_LCPraez = New System.Windows.Forms.CheckBox()
        Me.L_LCExpl2 = New System.Windows.Forms.Label()
        Me.L_LCExpl1 = New System.Windows.Forms.Label()
        Me.B_LCStart = New System.Windows.Forms.Button()
        Me.L_LCaddt = New System.Windows.Forms.Label()
        Me.L_LCadd = New System.Windows.Forms.Label()
        Me.N_LCadd = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.R_LC12V = New System.Windows.Forms.RadioButton()
        Me.R_LCKal12V = New System.Windows.Forms.RadioButton()
        Me.R_LCKal = New System.Windows.Forms.RadioButton()
        Me.R_LCStd = New System.Windows.Forms.RadioButton()
        Me.Ck_LCProt = New System.Windows.Forms.CheckBox()
        Me.B_LCKal = New System.Windows.Forms.Button()
        Me.L_LCEinh2 = New System.Windows.Forms.Label()
        Me.L_LCEinh1 = New System.Windows.Forms.Label()
        Me.L_LCWert2 = New System.Windows.Forms.Label()
        Me.L_LCWert1 = New System.Windows.Forms.Label()
        Me.L_LC = New System.Windows.Forms.Label()
        Me.C_LC = New System.Windows.Forms.ComboBox()
        Me.T_RCg = New System.Windows.Forms.TabPage()
        Me.L_RCExpl2 = New System.Windows.Forms.Label()
        Me.L_RCExpl1 = New System.Windows.Forms.Label()
        Me.B_RCStart = New System.Windows.Forms.Button()
        Me.RC_Group = New System.Windows.Forms.GroupBox()
        Me.RC_RAuto = New System.Windows.Forms.RadioButton()
        Me.RC_R3 = New System.Windows.Forms.RadioButton()
        Me.RC_R0 = New System.Windows.Forms.RadioButton()
        Me.RC_R2 = New System.Windows.Forms.RadioButton()
        Me.RC_R1 = New System.Windows.Forms.RadioButton()
        Me.Ck_RCProt = New System.Windows.Forms.CheckBox()
        Me.L_RCEinh2 = New System.Windows.Forms.Label()
        Me.L_RCEinh1 = New System.Windows.Forms.Label()
        Me.L_RCWert2 = New System.Windows.Forms.Label()
        Me.L_RCWert1 = New System.Windows.Forms.Label()
        Me.L_RC = New System.Windows.Forms.Label()
        Me.C_RC = New System.Windows.Forms.ComboBox()
        Me.T_Puls = New System.Windows.Forms.TabPage()
        Me.B_PulsExec = New System.Windows.Forms.Button()
        Me.L_PulsEinh = New System.Windows.Forms.Label()
        Me.L_PulsWert = New System.Windows.Forms.Label()
        Me.L_Puls = New System.Windows.Forms.Label()
        Me.C_Puls = New System.Windows.Forms.ComboBox()
        Me.T_Chrono = New System.Windows.Forms.TabPage()
        Me.B_ChrClr = New System.Windows.Forms.Button()
        Me.List_Chr = New System.Windows.Forms.DataGridView()
        Me.Typ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Geschw = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Energie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.B_ChrStart = New System.Windows.Forms.Button()
        Me.C_Chr = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.N_ChrM = New System.Windows.Forms.NumericUpDown()
        Me.L_ChrEEinh = New System.Windows.Forms.Label()
        Me.L_ChrEWert = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.N_ChrS = New System.Windows.Forms.NumericUpDown()
        Me.L_ChrVEinh = New System.Windows.Forms.Label()
        Me.L_ChrVWert = New System.Windows.Forms.Label()
        Me.L_Chrono = New System.Windows.Forms.Label()
        Me.T_Neig = New System.Windows.Forms.TabPage()
        Me.B_NeigConv = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TB_NeigZ = New System.Windows.Forms.TrackBar()
        Me.TB_NeigY = New System.Windows.Forms.TrackBar()
        Me.TB_NeigX = New System.Windows.Forms.TrackBar()
        Me.B_Neig = New System.Windows.Forms.Button()
        Me.L_Neig = New System.Windows.Forms.Label()
        Me.T_TTest = New System.Windows.Forms.TabPage()
        Me.L_TTest_3 = New System.Windows.Forms.Label()
        Me.N_TTest_3 = New System.Windows.Forms.NumericUpDown()
        Me.L_TTest_2 = New System.Windows.Forms.Label()
        Me.N_TTest_2 = New System.Windows.Forms.NumericUpDown()
        Me.L_TTest_1 = New System.Windows.Forms.Label()
        Me.N_TTest_1 = New System.Windows.Forms.NumericUpDown()
        Me.G_TTest = New System.Windows.Forms.GroupBox()
        Me.R_TTest_Pol1 = New System.Windows.Forms.RadioButton()
        Me.R_TTest_Pol2 = New System.Windows.Forms.RadioButton()
        Me.B_TTestExec = New System.Windows.Forms.Button()
        Me.L_TTest = New System.Windows.Forms.Label()
        Me.C_TTest = New System.Windows.Forms.ComboBox()
        Me.T_DTest = New System.Windows.Forms.TabPage()
        Me.L_DTAlert = New System.Windows.Forms.Label()
        Me.G_DTest = New System.Windows.Forms.GroupBox()
        Me.R_DTest_15 = New System.Windows.Forms.RadioButton()
        Me.R_DTest_38 = New System.Windows.Forms.RadioButton()
        Me.Ck_DTProt = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.L_DTvr = New System.Windows.Forms.Label()
        Me.L_DTvf = New System.Windows.Forms.Label()
        Me.L_DTHelp = New System.Windows.Forms.Label()
        Me.B_DTStart = New System.Windows.Forms.Button()
        Me.L_Status = New System.Windows.Forms.Label()
        Me.L_Erg = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TabTool.SuspendLayout()
        Me.T_SDKarte.SuspendLayout()
        CType(Me.N_SDClust, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.T_I2C.SuspendLayout()
        CType(Me.N_I2CDt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_I2CCt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_I2CAd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.T_Dell.SuspendLayout()
        Me.T_Freq.SuspendLayout()
        Me.T_LC.SuspendLayout()
        CType(Me.N_LCadd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.T_RCg.SuspendLayout()
        Me.RC_Group.SuspendLayout()
        Me.T_Puls.SuspendLayout()
        Me.T_Chrono.SuspendLayout()
        CType(Me.List_Chr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_ChrM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_ChrS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.T_Neig.SuspendLayout()
        CType(Me.TB_NeigZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TB_NeigY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TB_NeigX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.T_TTest.SuspendLayout()
        CType(Me.N_TTest_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_TTest_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_TTest_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.G_TTest.SuspendLayout()
        Me.T_DTest.SuspendLayout()
        Me.G_DTest.SuspendLayout()
        Me.SuspendLayout()
        '
        'B_Connect
        '
        Me.B_Connect.BackColor = System.Drawing.SystemColors.Control
        Me.B_Connect.Cursor = System.Windows.Forms.Cursors.Default
        Me.B_Connect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.B_Connect.Location = New System.Drawing.Point(97, 8)
        Me.B_Connect.Name = "B_Connect"
        Me.B_Connect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.B_Connect.Size = New System.Drawing.Size(70, 37)
        Me.B_Connect.TabIndex = 0
        Me.B_Connect.Text = "Connect"
        Me.B_Connect.UseVisualStyleBackColor = False
        '
        'ComboCOMPorts
        '
        Me.ComboCOMPorts.FormattingEnabled = True
        Me.ComboCOMPorts.Location = New System.Drawing.Point(5, 24)
        Me.ComboCOMPorts.Name = "ComboCOMPorts"
        Me.ComboCOMPorts.Size = New System.Drawing.Size(86, 21)
        Me.ComboCOMPorts.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "COM-Port"
        '
        'T_File
        '
        Me.T_File.Location = New System.Drawing.Point(221, 25)
        Me.T_File.Name = "T_File"
        Me.T_File.Size = New System.Drawing.Size(58, 20)
        Me.T_File.TabIndex = 43
        Me.T_File.Text = "stream"
        Me.T_File.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(236, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 13)
        Me.Label11.TabIndex = 44
        Me.Label11.Text = "Dateiname"
        '
        'TabTool
        '
        Me.TabTool.Controls.Add(Me.T_SDKarte)
        Me.TabTool.Controls.Add(Me.T_I2C)
        Me.TabTool.Controls.Add(Me.T_Dell)
        Me.TabTool.Controls.Add(Me.T_Freq)
        Me.TabTool.Controls.Add(Me.T_LC)
        Me.TabTool.Controls.Add(Me.T_RCg)
        Me.TabTool.Controls.Add(Me.T_Puls)
        Me.TabTool.Controls.Add(Me.T_Chrono)
        Me.TabTool.Controls.Add(Me.T_Neig)
        Me.TabTool.Controls.Add(Me.T_TTest)
        Me.TabTool.Controls.Add(Me.T_DTest)
        Me.TabTool.Location = New System.Drawing.Point(5, 51)
        Me.TabTool.Name = "TabTool"
        Me.TabTool.SelectedIndex = 0
        Me.TabTool.Size = New System.Drawing.Size(456, 203)
        Me.TabTool.TabIndex = 45
        '
        'T_SDKarte
        '
        Me.T_SDKarte.Controls.Add(Me.B_SDExec)
        Me.T_SDKarte.Controls.Add(Me.L_SDCSD)
        Me.T_SDKarte.Controls.Add(Me.T_SDCSD)
        Me.T_SDKarte.Controls.Add(Me.L_SDClust)
        Me.T_SDKarte.Controls.Add(Me.N_SDClust)
        Me.T_SDKarte.Controls.Add(Me.C_SDKarte)
        Me.T_SDKarte.Controls.Add(Me.L_SDKarte)
        Me.T_SDKarte.Location = New System.Drawing.Point(4, 22)
        Me.T_SDKarte.Name = "T_SDKarte"
        Me.T_SDKarte.Padding = New System.Windows.Forms.Padding(3)
        Me.T_SDKarte.Size = New System.Drawing.Size(448, 177)
        Me.T_SDKarte.TabIndex = 0
        Me.T_SDKarte.Text = "SD-Karte"
        Me.T_SDKarte.UseVisualStyleBackColor = True
        '
        'B_SDExec
        '
        Me.B_SDExec.Location = New System.Drawing.Point(6, 129)
        Me.B_SDExec.Name = "B_SDExec"
        Me.B_SDExec.Size = New System.Drawing.Size(84, 37)
        Me.B_SDExec.TabIndex = 47
        Me.B_SDExec.Text = "Ausführen"
        Me.B_SDExec.UseVisualStyleBackColor = True
        '
        'L_SDCSD
        '
        Me.L_SDCSD.AutoSize = True
        Me.L_SDCSD.Location = New System.Drawing.Point(3, 87)
        Me.L_SDCSD.Name = "L_SDCSD"
        Me.L_SDCSD.Size = New System.Drawing.Size(82, 13)
        Me.L_SDCSD.TabIndex = 18
        Me.L_SDCSD.Text = "Gelesenes CSD"
        '
        'T_SDCSD
        '
        Me.T_SDCSD.Location = New System.Drawing.Point(6, 103)
        Me.T_SDCSD.Name = "T_SDCSD"
        Me.T_SDCSD.ReadOnly = True
        Me.T_SDCSD.Size = New System.Drawing.Size(427, 20)
        Me.T_SDCSD.TabIndex = 17
        '
        'L_SDClust
        '
        Me.L_SDClust.AutoSize = True
        Me.L_SDClust.Location = New System.Drawing.Point(3, 36)
        Me.L_SDClust.Name = "L_SDClust"
        Me.L_SDClust.Size = New System.Drawing.Size(76, 13)
        Me.L_SDClust.TabIndex = 16
        Me.L_SDClust.Text = "Clusternummer"
        '
        'N_SDClust
        '
        Me.N_SDClust.Location = New System.Drawing.Point(6, 53)
        Me.N_SDClust.Maximum = New Decimal(New Integer() {4190303, 0, 0, 0})
        Me.N_SDClust.Name = "N_SDClust"
        Me.N_SDClust.Size = New System.Drawing.Size(73, 20)
        Me.N_SDClust.TabIndex = 15
        '
        'C_SDKarte
        '
        Me.C_SDKarte.FormattingEnabled = True
        Me.C_SDKarte.Location = New System.Drawing.Point(6, 6)
        Me.C_SDKarte.Name = "C_SDKarte"
        Me.C_SDKarte.Size = New System.Drawing.Size(129, 21)
        Me.C_SDKarte.TabIndex = 6
        '
        'L_SDKarte
        '
        Me.L_SDKarte.AutoSize = True
        Me.L_SDKarte.Location = New System.Drawing.Point(141, 14)
        Me.L_SDKarte.Name = "L_SDKarte"
        Me.L_SDKarte.Size = New System.Drawing.Size(45, 13)
        Me.L_SDKarte.TabIndex = 0
        Me.L_SDKarte.Text = "Hilfetext"
        '
        'T_I2C
        '
        Me.T_I2C.Controls.Add(Me.B_I2CExec)
        Me.T_I2C.Controls.Add(Me.N_I2CDt)
        Me.T_I2C.Controls.Add(Me.L_I2CD)
        Me.T_I2C.Controls.Add(Me.C_I2C)
        Me.T_I2C.Controls.Add(Me.L_I2C)
        Me.T_I2C.Controls.Add(Me.L_I2CC)
        Me.T_I2C.Controls.Add(Me.L_I2CA)
        Me.T_I2C.Controls.Add(Me.N_I2CCt)
        Me.T_I2C.Controls.Add(Me.N_I2CAd)
        Me.T_I2C.Location = New System.Drawing.Point(4, 22)
        Me.T_I2C.Name = "T_I2C"
        Me.T_I2C.Size = New System.Drawing.Size(448, 177)
        Me.T_I2C.TabIndex = 4
        Me.T_I2C.Text = "I2C"
        Me.T_I2C.UseVisualStyleBackColor = True
        '
        'B_I2CExec
        '
        Me.B_I2CExec.Location = New System.Drawing.Point(31, 126)
        Me.B_I2CExec.Name = "B_I2CExec"
        Me.B_I2CExec.Size = New System.Drawing.Size(84, 37)
        Me.B_I2CExec.TabIndex = 47
        Me.B_I2CExec.Text = "Ausführen"
        Me.B_I2CExec.UseVisualStyleBackColor = True
        '
        'N_I2CDt
        '
        Me.N_I2CDt.Location = New System.Drawing.Point(88, 90)
        Me.N_I2CDt.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.N_I2CDt.Name = "N_I2CDt"
        Me.N_I2CDt.Size = New System.Drawing.Size(70, 20)
        Me.N_I2CDt.TabIndex = 34
        '
        'L_I2CD
        '
        Me.L_I2CD.AutoSize = True
        Me.L_I2CD.Location = New System.Drawing.Point(4, 97)
        Me.L_I2CD.Name = "L_I2CD"
        Me.L_I2CD.Size = New System.Drawing.Size(69, 13)
        Me.L_I2CD.TabIndex = 33
        Me.L_I2CD.Text = "I2C Databyte"
        '
        'C_I2C
        '
        Me.C_I2C.FormattingEnabled = True
        Me.C_I2C.Location = New System.Drawing.Point(7, 6)
        Me.C_I2C.Name = "C_I2C"
        Me.C_I2C.Size = New System.Drawing.Size(148, 21)
        Me.C_I2C.TabIndex = 21
        '
        'L_I2C
        '
        Me.L_I2C.AutoSize = True
        Me.L_I2C.Location = New System.Drawing.Point(169, 14)
        Me.L_I2C.Name = "L_I2C"
        Me.L_I2C.Size = New System.Drawing.Size(45, 13)
        Me.L_I2C.TabIndex = 20
        Me.L_I2C.Text = "Hilfetext"
        '
        'L_I2CC
        '
        Me.L_I2CC.AutoSize = True
        Me.L_I2CC.Location = New System.Drawing.Point(4, 71)
        Me.L_I2CC.Name = "L_I2CC"
        Me.L_I2CC.Size = New System.Drawing.Size(79, 13)
        Me.L_I2CC.TabIndex = 17
        Me.L_I2CC.Text = "I2C Controlbyte"
        '
        'L_I2CA
        '
        Me.L_I2CA.AutoSize = True
        Me.L_I2CA.Location = New System.Drawing.Point(4, 45)
        Me.L_I2CA.Name = "L_I2CA"
        Me.L_I2CA.Size = New System.Drawing.Size(78, 13)
        Me.L_I2CA.TabIndex = 16
        Me.L_I2CA.Text = "I2C Adressbyte"
        '
        'N_I2CCt
        '
        Me.N_I2CCt.Location = New System.Drawing.Point(88, 64)
        Me.N_I2CCt.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.N_I2CCt.Name = "N_I2CCt"
        Me.N_I2CCt.Size = New System.Drawing.Size(70, 20)
        Me.N_I2CCt.TabIndex = 15
        '
        'N_I2CAd
        '
        Me.N_I2CAd.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.N_I2CAd.Location = New System.Drawing.Point(88, 38)
        Me.N_I2CAd.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.N_I2CAd.Name = "N_I2CAd"
        Me.N_I2CAd.Size = New System.Drawing.Size(70, 20)
        Me.N_I2CAd.TabIndex = 14
        '
        'T_Dell
        '
        Me.T_Dell.Controls.Add(Me.B_DellExec)
        Me.T_Dell.Controls.Add(Me.L_Dell)
        Me.T_Dell.Controls.Add(Me.C_Dell)
        Me.T_Dell.Location = New System.Drawing.Point(4, 22)
        Me.T_Dell.Name = "T_Dell"
        Me.T_Dell.Size = New System.Drawing.Size(448, 177)
        Me.T_Dell.TabIndex = 8
        Me.T_Dell.Text = "Dell PageCounter"
        Me.T_Dell.UseVisualStyleBackColor = True
        '
        'B_DellExec
        '
        Me.B_DellExec.Location = New System.Drawing.Point(16, 53)
        Me.B_DellExec.Name = "B_DellExec"
        Me.B_DellExec.Size = New System.Drawing.Size(84, 37)
        Me.B_DellExec.TabIndex = 48
        Me.B_DellExec.Text = "Ausführen"
        Me.B_DellExec.UseVisualStyleBackColor = True
        '
        'L_Dell
        '
        Me.L_Dell.AutoSize = True
        Me.L_Dell.Location = New System.Drawing.Point(143, 14)
        Me.L_Dell.Name = "L_Dell"
        Me.L_Dell.Size = New System.Drawing.Size(45, 13)
        Me.L_Dell.TabIndex = 21
        Me.L_Dell.Text = "Hilfetext"
        '
        'C_Dell
        '
        Me.C_Dell.FormattingEnabled = True
        Me.C_Dell.Location = New System.Drawing.Point(12, 11)
        Me.C_Dell.Name = "C_Dell"
        Me.C_Dell.Size = New System.Drawing.Size(108, 21)
        Me.C_Dell.TabIndex = 0
        '
        'T_Freq
        '
        Me.T_Freq.Controls.Add(Me.B_FStart)
        Me.T_Freq.Controls.Add(Me.L_F)
        Me.T_Freq.Controls.Add(Me.L_FEinh)
        Me.T_Freq.Controls.Add(Me.L_FWert)
        Me.T_Freq.Location = New System.Drawing.Point(4, 22)
        Me.T_Freq.Name = "T_Freq"
        Me.T_Freq.Size = New System.Drawing.Size(448, 177)
        Me.T_Freq.TabIndex = 5
        Me.T_Freq.Text = "Frequenz"
        Me.T_Freq.UseVisualStyleBackColor = True
        '
        'B_FStart
        '
        Me.B_FStart.BackColor = System.Drawing.SystemColors.Control
        Me.B_FStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.B_FStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.B_FStart.Location = New System.Drawing.Point(9, 133)
        Me.B_FStart.Name = "B_FStart"
        Me.B_FStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.B_FStart.Size = New System.Drawing.Size(70, 37)
        Me.B_FStart.TabIndex = 28
        Me.B_FStart.Text = "Start"
        Me.B_FStart.UseVisualStyleBackColor = False
        '
        'L_F
        '
        Me.L_F.AutoSize = True
        Me.L_F.Location = New System.Drawing.Point(152, 12)
        Me.L_F.Name = "L_F"
        Me.L_F.Size = New System.Drawing.Size(45, 13)
        Me.L_F.TabIndex = 27
        Me.L_F.Text = "Hilfetext"
        '
        'L_FEinh
        '
        Me.L_FEinh.AutoSize = True
        Me.L_FEinh.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_FEinh.Location = New System.Drawing.Point(83, 12)
        Me.L_FEinh.Name = "L_FEinh"
        Me.L_FEinh.Size = New System.Drawing.Size(41, 29)
        Me.L_FEinh.TabIndex = 26
        Me.L_FEinh.Text = "Hz"
        Me.L_FEinh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_FWert
        '
        Me.L_FWert.AutoSize = True
        Me.L_FWert.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_FWert.Location = New System.Drawing.Point(11, 12)
        Me.L_FWert.Name = "L_FWert"
        Me.L_FWert.Size = New System.Drawing.Size(71, 29)
        Me.L_FWert.TabIndex = 25
        Me.L_FWert.Text = "0,000"
        Me.L_FWert.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'T_LC
        '
        Me.T_LC.Controls.Add(Me.Ck_LCPraez)
        Me.T_LC.Controls.Add(Me.L_LCExpl2)
        Me.T_LC.Controls.Add(Me.L_LCExpl1)
        Me.T_LC.Controls.Add(Me.B_LCStart)
        Me.T_LC.Controls.Add(Me.L_LCaddt)
        Me.T_LC.Controls.Add(Me.L_LCadd)
        Me.T_LC.Controls.Add(Me.N_LCadd)
        Me.T_LC.Controls.Add(Me.GroupBox1)
        Me.T_LC.Controls.Add(Me.Ck_LCProt)
        Me.T_LC.Controls.Add(Me.B_LCKal)
        Me.T_LC.Controls.Add(Me.L_LCEinh2)
        Me.T_LC.Controls.Add(Me.L_LCEinh1)
        Me.T_LC.Controls.Add(Me.L_LCWert2)
        Me.T_LC.Controls.Add(Me.L_LCWert1)
        Me.T_LC.Controls.Add(Me.L_LC)
        Me.T_LC.Controls.Add(Me.C_LC)
        Me.T_LC.Location = New System.Drawing.Point(4, 22)
        Me.T_LC.Name = "T_LC"
        Me.T_LC.Size = New System.Drawing.Size(448, 177)
        Me.T_LC.TabIndex = 6
        Me.T_LC.Text = "L/C-Messung"
        Me.T_LC.UseVisualStyleBackColor = True
        '
        'Ck_LCPraez
        '
        Me.Ck_LCPraez.AutoSize = True
        Me.Ck_LCPraez.Location = New System.Drawing.Point(29, 72)
        Me.Ck_LCPraez.Name = "Ck_LCPraez"
        Me.Ck_LCPraez.Size = New System.Drawing.Size(68, 17)
        Me.Ck_LCPraez.TabIndex = 37
        Me.Ck_LCPraez.Text = "Präzision"
        Me.Ck_LCPraez.UseVisualStyleBackColor = True
        '
        'L_LCExpl2
        '
        Me.L_LCExpl2.AutoSize = True
        Me.L_LCExpl2.Location = New System.Drawing.Point(12, 130)
        Me.L_LCExpl2.Name = "L_LCExpl2"
        Me.L_LCExpl2.Size = New System.Drawing.Size(73, 13)
        Me.L_LCExpl2.TabIndex = 36
        Me.L_LCExpl2.Text = "Standardwert:"
        '
        'L_LCExpl1
        '
        Me.L_LCExpl1.AutoSize = True
        Me.L_LCExpl1.Location = New System.Drawing.Point(12, 90)
        Me.L_LCExpl1.Name = "L_LCExpl1"
        Me.L_LCExpl1.Size = New System.Drawing.Size(55, 13)
        Me.L_LCExpl1.TabIndex = 35
        Me.L_LCExpl1.Text = "Messwert:"
        '
        'B_LCStart
        '
        Me.B_LCStart.Location = New System.Drawing.Point(33, 33)
        Me.B_LCStart.Name = "B_LCStart"
        Me.B_LCStart.Size = New System.Drawing.Size(64, 33)
        Me.B_LCStart.TabIndex = 34
        Me.B_LCStart.Text = "Start"
        Me.B_LCStart.UseVisualStyleBackColor = True
        '
        'L_LCaddt
        '
        Me.L_LCaddt.AutoSize = True
        Me.L_LCaddt.Location = New System.Drawing.Point(156, 155)
        Me.L_LCaddt.Name = "L_LCaddt"
        Me.L_LCaddt.Size = New System.Drawing.Size(68, 13)
        Me.L_LCaddt.TabIndex = 33
        Me.L_LCaddt.Text = "Konst. Adder"
        '
        'L_LCadd
        '
        Me.L_LCadd.AutoSize = True
        Me.L_LCadd.Location = New System.Drawing.Point(273, 155)
        Me.L_LCadd.Name = "L_LCadd"
        Me.L_LCadd.Size = New System.Drawing.Size(19, 13)
        Me.L_LCadd.TabIndex = 32
        Me.L_LCadd.Text = "pF"
        '
        'N_LCadd
        '
        Me.N_LCadd.Location = New System.Drawing.Point(226, 152)
        Me.N_LCadd.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.N_LCadd.Minimum = New Decimal(New Integer() {50, 0, 0, -2147483648})
        Me.N_LCadd.Name = "N_LCadd"
        Me.N_LCadd.Size = New System.Drawing.Size(45, 20)
        Me.N_LCadd.TabIndex = 31
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.R_LC12V)
        Me.GroupBox1.Controls.Add(Me.R_LCKal12V)
        Me.GroupBox1.Controls.Add(Me.R_LCKal)
        Me.GroupBox1.Controls.Add(Me.R_LCStd)
        Me.GroupBox1.Location = New System.Drawing.Point(292, 89)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(151, 83)
        Me.GroupBox1.TabIndex = 30
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Messart"
        '
        'R_LC12V
        '
        Me.R_LC12V.AutoSize = True
        Me.R_LC12V.Location = New System.Drawing.Point(11, 45)
        Me.R_LC12V.Name = "R_LC12V"
        Me.R_LC12V.Size = New System.Drawing.Size(106, 17)
        Me.R_LC12V.TabIndex = 50
        Me.R_LC12V.Text = "Messung mit 12V"
        Me.R_LC12V.UseVisualStyleBackColor = True
        '
        'R_LCKal12V
        '
        Me.R_LCKal12V.AutoSize = True
        Me.R_LCKal12V.Location = New System.Drawing.Point(11, 61)
        Me.R_LCKal12V.Name = "R_LCKal12V"
        Me.R_LCKal12V.Size = New System.Drawing.Size(131, 17)
        Me.R_LCKal12V.TabIndex = 2
        Me.R_LCKal12V.Text = "Messung mit Ck + 12V"
        Me.R_LCKal12V.UseVisualStyleBackColor = True
        '
        'R_LCKal
        '
        Me.R_LCKal.AutoSize = True
        Me.R_LCKal.Location = New System.Drawing.Point(11, 29)
        Me.R_LCKal.Name = "R_LCKal"
        Me.R_LCKal.Size = New System.Drawing.Size(100, 17)
        Me.R_LCKal.TabIndex = 1
        Me.R_LCKal.Text = "Messung mit Ck"
        Me.R_LCKal.UseVisualStyleBackColor = True
        '
        'R_LCStd
        '
        Me.R_LCStd.AutoSize = True
        Me.R_LCStd.Checked = True
        Me.R_LCStd.Location = New System.Drawing.Point(11, 13)
        Me.R_LCStd.Name = "R_LCStd"
        Me.R_LCStd.Size = New System.Drawing.Size(110, 17)
        Me.R_LCStd.TabIndex = 0
        Me.R_LCStd.TabStop = True
        Me.R_LCStd.Text = "Standardmessung"
        Me.R_LCStd.UseVisualStyleBackColor = True
        '
        'Ck_LCProt
        '
        Me.Ck_LCProt.AutoSize = True
        Me.Ck_LCProt.Location = New System.Drawing.Point(176, 90)
        Me.Ck_LCProt.Name = "Ck_LCProt"
        Me.Ck_LCProt.Size = New System.Drawing.Size(90, 17)
        Me.Ck_LCProt.TabIndex = 29
        Me.Ck_LCProt.Text = "Protokollieren"
        Me.Ck_LCProt.UseVisualStyleBackColor = True
        '
        'B_LCKal
        '
        Me.B_LCKal.Location = New System.Drawing.Point(167, 115)
        Me.B_LCKal.Name = "B_LCKal"
        Me.B_LCKal.Size = New System.Drawing.Size(99, 33)
        Me.B_LCKal.TabIndex = 28
        Me.B_LCKal.Text = "Zero/Kalibrieren"
        Me.B_LCKal.UseVisualStyleBackColor = True
        '
        'L_LCEinh2
        '
        Me.L_LCEinh2.AutoSize = True
        Me.L_LCEinh2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_LCEinh2.Location = New System.Drawing.Point(75, 143)
        Me.L_LCEinh2.Name = "L_LCEinh2"
        Me.L_LCEinh2.Size = New System.Drawing.Size(42, 29)
        Me.L_LCEinh2.TabIndex = 25
        Me.L_LCEinh2.Text = "pF"
        Me.L_LCEinh2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_LCEinh1
        '
        Me.L_LCEinh1.AutoSize = True
        Me.L_LCEinh1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_LCEinh1.Location = New System.Drawing.Point(75, 101)
        Me.L_LCEinh1.Name = "L_LCEinh1"
        Me.L_LCEinh1.Size = New System.Drawing.Size(43, 29)
        Me.L_LCEinh1.TabIndex = 24
        Me.L_LCEinh1.Text = "uH"
        Me.L_LCEinh1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_LCWert2
        '
        Me.L_LCWert2.AutoSize = True
        Me.L_LCWert2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_LCWert2.Location = New System.Drawing.Point(10, 143)
        Me.L_LCWert2.Name = "L_LCWert2"
        Me.L_LCWert2.Size = New System.Drawing.Size(71, 29)
        Me.L_LCWert2.TabIndex = 23
        Me.L_LCWert2.Text = "0,000"
        Me.L_LCWert2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_LCWert1
        '
        Me.L_LCWert1.AutoSize = True
        Me.L_LCWert1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_LCWert1.Location = New System.Drawing.Point(10, 101)
        Me.L_LCWert1.Name = "L_LCWert1"
        Me.L_LCWert1.Size = New System.Drawing.Size(71, 29)
        Me.L_LCWert1.TabIndex = 22
        Me.L_LCWert1.Text = "0,000"
        Me.L_LCWert1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_LC
        '
        Me.L_LC.AutoSize = True
        Me.L_LC.Location = New System.Drawing.Point(152, 7)
        Me.L_LC.Name = "L_LC"
        Me.L_LC.Size = New System.Drawing.Size(45, 13)
        Me.L_LC.TabIndex = 21
        Me.L_LC.Text = "Hilfetext"
        '
        'C_LC
        '
        Me.C_LC.FormattingEnabled = True
        Me.C_LC.Location = New System.Drawing.Point(12, 6)
        Me.C_LC.Name = "C_LC"
        Me.C_LC.Size = New System.Drawing.Size(122, 21)
        Me.C_LC.TabIndex = 0
        '
        'T_RCg
        '
        Me.T_RCg.Controls.Add(Me.L_RCExpl2)
        Me.T_RCg.Controls.Add(Me.L_RCExpl1)
        Me.T_RCg.Controls.Add(Me.B_RCStart)
        Me.T_RCg.Controls.Add(Me.RC_Group)
        Me.T_RCg.Controls.Add(Me.Ck_RCProt)
        Me.T_RCg.Controls.Add(Me.L_RCEinh2)
        Me.T_RCg.Controls.Add(Me.L_RCEinh1)
        Me.T_RCg.Controls.Add(Me.L_RCWert2)
        Me.T_RCg.Controls.Add(Me.L_RCWert1)
        Me.T_RCg.Controls.Add(Me.L_RC)
        Me.T_RCg.Controls.Add(Me.C_RC)
        Me.T_RCg.Location = New System.Drawing.Point(4, 22)
        Me.T_RCg.Name = "T_RCg"
        Me.T_RCg.Size = New System.Drawing.Size(448, 177)
        Me.T_RCg.TabIndex = 11
        Me.T_RCg.Text = "R/Cg-Messung"
        Me.T_RCg.UseVisualStyleBackColor = True
        '
        'L_RCExpl2
        '
        Me.L_RCExpl2.AutoSize = True
        Me.L_RCExpl2.Location = New System.Drawing.Point(13, 124)
        Me.L_RCExpl2.Name = "L_RCExpl2"
        Me.L_RCExpl2.Size = New System.Drawing.Size(73, 13)
        Me.L_RCExpl2.TabIndex = 52
        Me.L_RCExpl2.Text = "Standardwert:"
        '
        'L_RCExpl1
        '
        Me.L_RCExpl1.AutoSize = True
        Me.L_RCExpl1.Location = New System.Drawing.Point(12, 78)
        Me.L_RCExpl1.Name = "L_RCExpl1"
        Me.L_RCExpl1.Size = New System.Drawing.Size(55, 13)
        Me.L_RCExpl1.TabIndex = 51
        Me.L_RCExpl1.Text = "Messwert:"
        '
        'B_RCStart
        '
        Me.B_RCStart.Location = New System.Drawing.Point(35, 34)
        Me.B_RCStart.Name = "B_RCStart"
        Me.B_RCStart.Size = New System.Drawing.Size(64, 33)
        Me.B_RCStart.TabIndex = 50
        Me.B_RCStart.Text = "Start"
        Me.B_RCStart.UseVisualStyleBackColor = True
        '
        'RC_Group
        '
        Me.RC_Group.Controls.Add(Me.RC_RAuto)
        Me.RC_Group.Controls.Add(Me.RC_R3)
        Me.RC_Group.Controls.Add(Me.RC_R0)
        Me.RC_Group.Controls.Add(Me.RC_R2)
        Me.RC_Group.Controls.Add(Me.RC_R1)
        Me.RC_Group.Location = New System.Drawing.Point(358, 78)
        Me.RC_Group.Name = "RC_Group"
        Me.RC_Group.Size = New System.Drawing.Size(87, 94)
        Me.RC_Group.TabIndex = 49
        Me.RC_Group.TabStop = False
        Me.RC_Group.Text = "Messbereich"
        '
        'RC_RAuto
        '
        Me.RC_RAuto.AutoSize = True
        Me.RC_RAuto.Location = New System.Drawing.Point(6, 13)
        Me.RC_RAuto.Name = "RC_RAuto"
        Me.RC_RAuto.Size = New System.Drawing.Size(47, 17)
        Me.RC_RAuto.TabIndex = 48
        Me.RC_RAuto.TabStop = True
        Me.RC_RAuto.Text = "Auto"
        Me.RC_RAuto.UseVisualStyleBackColor = True
        '
        'RC_R3
        '
        Me.RC_R3.AutoSize = True
        Me.RC_R3.Location = New System.Drawing.Point(6, 71)
        Me.RC_R3.Name = "RC_R3"
        Me.RC_R3.Size = New System.Drawing.Size(70, 17)
        Me.RC_R3.TabIndex = 46
        Me.RC_R3.TabStop = True
        Me.RC_R3.Text = "Bereich 3"
        Me.RC_R3.UseVisualStyleBackColor = True
        '
        'RC_R0
        '
        Me.RC_R0.AutoSize = True
        Me.RC_R0.Location = New System.Drawing.Point(6, 27)
        Me.RC_R0.Name = "RC_R0"
        Me.RC_R0.Size = New System.Drawing.Size(70, 17)
        Me.RC_R0.TabIndex = 47
        Me.RC_R0.TabStop = True
        Me.RC_R0.Text = "Bereich 0"
        Me.RC_R0.UseVisualStyleBackColor = True
        '
        'RC_R2
        '
        Me.RC_R2.AutoSize = True
        Me.RC_R2.Location = New System.Drawing.Point(6, 57)
        Me.RC_R2.Name = "RC_R2"
        Me.RC_R2.Size = New System.Drawing.Size(70, 17)
        Me.RC_R2.TabIndex = 45
        Me.RC_R2.TabStop = True
        Me.RC_R2.Text = "Bereich 2"
        Me.RC_R2.UseVisualStyleBackColor = True
        '
        'RC_R1
        '
        Me.RC_R1.AutoSize = True
        Me.RC_R1.Location = New System.Drawing.Point(6, 42)
        Me.RC_R1.Name = "RC_R1"
        Me.RC_R1.Size = New System.Drawing.Size(70, 17)
        Me.RC_R1.TabIndex = 44
        Me.RC_R1.TabStop = True
        Me.RC_R1.Text = "Bereich 1"
        Me.RC_R1.UseVisualStyleBackColor = True
        '
        'Ck_RCProt
        '
        Me.Ck_RCProt.AutoSize = True
        Me.Ck_RCProt.Location = New System.Drawing.Point(180, 150)
        Me.Ck_RCProt.Name = "Ck_RCProt"
        Me.Ck_RCProt.Size = New System.Drawing.Size(90, 17)
        Me.Ck_RCProt.TabIndex = 43
        Me.Ck_RCProt.Text = "Protokollieren"
        Me.Ck_RCProt.UseVisualStyleBackColor = True
        '
        'L_RCEinh2
        '
        Me.L_RCEinh2.AutoSize = True
        Me.L_RCEinh2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_RCEinh2.Location = New System.Drawing.Point(83, 135)
        Me.L_RCEinh2.Name = "L_RCEinh2"
        Me.L_RCEinh2.Size = New System.Drawing.Size(48, 29)
        Me.L_RCEinh2.TabIndex = 39
        Me.L_RCEinh2.Text = "mA"
        Me.L_RCEinh2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_RCEinh1
        '
        Me.L_RCEinh1.AutoSize = True
        Me.L_RCEinh1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_RCEinh1.Location = New System.Drawing.Point(81, 91)
        Me.L_RCEinh1.Name = "L_RCEinh1"
        Me.L_RCEinh1.Size = New System.Drawing.Size(77, 29)
        Me.L_RCEinh1.TabIndex = 38
        Me.L_RCEinh1.Text = "kOhm"
        Me.L_RCEinh1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_RCWert2
        '
        Me.L_RCWert2.AutoSize = True
        Me.L_RCWert2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_RCWert2.Location = New System.Drawing.Point(10, 135)
        Me.L_RCWert2.Name = "L_RCWert2"
        Me.L_RCWert2.Size = New System.Drawing.Size(71, 29)
        Me.L_RCWert2.TabIndex = 37
        Me.L_RCWert2.Text = "0,000"
        Me.L_RCWert2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_RCWert1
        '
        Me.L_RCWert1.AutoSize = True
        Me.L_RCWert1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_RCWert1.Location = New System.Drawing.Point(10, 91)
        Me.L_RCWert1.Name = "L_RCWert1"
        Me.L_RCWert1.Size = New System.Drawing.Size(71, 29)
        Me.L_RCWert1.TabIndex = 36
        Me.L_RCWert1.Text = "0,000"
        Me.L_RCWert1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_RC
        '
        Me.L_RC.AutoSize = True
        Me.L_RC.Location = New System.Drawing.Point(169, 6)
        Me.L_RC.Name = "L_RC"
        Me.L_RC.Size = New System.Drawing.Size(45, 13)
        Me.L_RC.TabIndex = 35
        Me.L_RC.Text = "Hilfetext"
        '
        'C_RC
        '
        Me.C_RC.FormattingEnabled = True
        Me.C_RC.Location = New System.Drawing.Point(12, 7)
        Me.C_RC.Name = "C_RC"
        Me.C_RC.Size = New System.Drawing.Size(122, 21)
        Me.C_RC.TabIndex = 34
        '
        'T_Puls
        '
        Me.T_Puls.Controls.Add(Me.B_PulsExec)
        Me.T_Puls.Controls.Add(Me.L_PulsEinh)
        Me.T_Puls.Controls.Add(Me.L_PulsWert)
        Me.T_Puls.Controls.Add(Me.L_Puls)
        Me.T_Puls.Controls.Add(Me.C_Puls)
        Me.T_Puls.Location = New System.Drawing.Point(4, 22)
        Me.T_Puls.Name = "T_Puls"
        Me.T_Puls.Size = New System.Drawing.Size(448, 177)
        Me.T_Puls.TabIndex = 7
        Me.T_Puls.Text = "Einzelpuls"
        Me.T_Puls.UseVisualStyleBackColor = True
        '
        'B_PulsExec
        '
        Me.B_PulsExec.Location = New System.Drawing.Point(15, 119)
        Me.B_PulsExec.Name = "B_PulsExec"
        Me.B_PulsExec.Size = New System.Drawing.Size(99, 33)
        Me.B_PulsExec.TabIndex = 38
        Me.B_PulsExec.Text = "Trigger"
        Me.B_PulsExec.UseVisualStyleBackColor = True
        '
        'L_PulsEinh
        '
        Me.L_PulsEinh.AutoSize = True
        Me.L_PulsEinh.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_PulsEinh.Location = New System.Drawing.Point(82, 47)
        Me.L_PulsEinh.Name = "L_PulsEinh"
        Me.L_PulsEinh.Size = New System.Drawing.Size(38, 29)
        Me.L_PulsEinh.TabIndex = 34
        Me.L_PulsEinh.Text = "us"
        Me.L_PulsEinh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_PulsWert
        '
        Me.L_PulsWert.AutoSize = True
        Me.L_PulsWert.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_PulsWert.Location = New System.Drawing.Point(10, 47)
        Me.L_PulsWert.Name = "L_PulsWert"
        Me.L_PulsWert.Size = New System.Drawing.Size(71, 29)
        Me.L_PulsWert.TabIndex = 32
        Me.L_PulsWert.Text = "0,000"
        Me.L_PulsWert.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_Puls
        '
        Me.L_Puls.AutoSize = True
        Me.L_Puls.Location = New System.Drawing.Point(172, 11)
        Me.L_Puls.Name = "L_Puls"
        Me.L_Puls.Size = New System.Drawing.Size(45, 13)
        Me.L_Puls.TabIndex = 31
        Me.L_Puls.Text = "Hilfetext"
        '
        'C_Puls
        '
        Me.C_Puls.FormattingEnabled = True
        Me.C_Puls.Location = New System.Drawing.Point(11, 11)
        Me.C_Puls.Name = "C_Puls"
        Me.C_Puls.Size = New System.Drawing.Size(155, 21)
        Me.C_Puls.TabIndex = 30
        '
        'T_Chrono
        '
        Me.T_Chrono.Controls.Add(Me.B_ChrClr)
        Me.T_Chrono.Controls.Add(Me.List_Chr)
        Me.T_Chrono.Controls.Add(Me.B_ChrStart)
        Me.T_Chrono.Controls.Add(Me.C_Chr)
        Me.T_Chrono.Controls.Add(Me.Label1)
        Me.T_Chrono.Controls.Add(Me.N_ChrM)
        Me.T_Chrono.Controls.Add(Me.L_ChrEEinh)
        Me.T_Chrono.Controls.Add(Me.L_ChrEWert)
        Me.T_Chrono.Controls.Add(Me.Label5)
        Me.T_Chrono.Controls.Add(Me.N_ChrS)
        Me.T_Chrono.Controls.Add(Me.L_ChrVEinh)
        Me.T_Chrono.Controls.Add(Me.L_ChrVWert)
        Me.T_Chrono.Controls.Add(Me.L_Chrono)
        Me.T_Chrono.Location = New System.Drawing.Point(4, 22)
        Me.T_Chrono.Name = "T_Chrono"
        Me.T_Chrono.Size = New System.Drawing.Size(448, 177)
        Me.T_Chrono.TabIndex = 9
        Me.T_Chrono.Text = "Chronometer"
        Me.T_Chrono.UseVisualStyleBackColor = True
        '
        'B_ChrClr
        '
        Me.B_ChrClr.Location = New System.Drawing.Point(145, 139)
        Me.B_ChrClr.Name = "B_ChrClr"
        Me.B_ChrClr.Size = New System.Drawing.Size(64, 33)
        Me.B_ChrClr.TabIndex = 53
        Me.B_ChrClr.Text = "Clear ->"
        Me.B_ChrClr.UseVisualStyleBackColor = True
        '
        'List_Chr
        '
        Me.List_Chr.AllowUserToAddRows = False
        Me.List_Chr.AllowUserToDeleteRows = False
        Me.List_Chr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.List_Chr.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.List_Chr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.List_Chr.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Typ, Me.Geschw, Me.Energie})
        Me.List_Chr.Location = New System.Drawing.Point(215, 69)
        Me.List_Chr.Name = "List_Chr"
        Me.List_Chr.ReadOnly = True
        Me.List_Chr.RowHeadersVisible = False
        Me.List_Chr.RowTemplate.Height = 18
        Me.List_Chr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.List_Chr.Size = New System.Drawing.Size(231, 103)
        Me.List_Chr.TabIndex = 52
        '
        'Typ
        '
        Me.Typ.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Typ.FillWeight = 21.3198!
        Me.Typ.Frozen = True
        Me.Typ.HeaderText = "Gesch-Typ"
        Me.Typ.MaxInputLength = 100
        Me.Typ.MinimumWidth = 60
        Me.Typ.Name = "Typ"
        Me.Typ.ReadOnly = True
        Me.Typ.Width = 110
        '
        'Geschw
        '
        Me.Geschw.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Geschw.FillWeight = 21.10911!
        Me.Geschw.Frozen = True
        Me.Geschw.HeaderText = "Geschw"
        Me.Geschw.MaxInputLength = 50
        Me.Geschw.MinimumWidth = 40
        Me.Geschw.Name = "Geschw"
        Me.Geschw.ReadOnly = True
        Me.Geschw.Width = 50
        '
        'Energie
        '
        Me.Energie.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Energie.FillWeight = 17.5711!
        Me.Energie.Frozen = True
        Me.Energie.HeaderText = "Energie"
        Me.Energie.MinimumWidth = 40
        Me.Energie.Name = "Energie"
        Me.Energie.ReadOnly = True
        Me.Energie.Width = 50
        '
        'B_ChrStart
        '
        Me.B_ChrStart.Location = New System.Drawing.Point(145, 70)
        Me.B_ChrStart.Name = "B_ChrStart"
        Me.B_ChrStart.Size = New System.Drawing.Size(64, 33)
        Me.B_ChrStart.TabIndex = 51
        Me.B_ChrStart.Text = "Start"
        Me.B_ChrStart.UseVisualStyleBackColor = True
        '
        'C_Chr
        '
        Me.C_Chr.FormattingEnabled = True
        Me.C_Chr.Location = New System.Drawing.Point(16, 82)
        Me.C_Chr.Name = "C_Chr"
        Me.C_Chr.Size = New System.Drawing.Size(119, 21)
        Me.C_Chr.TabIndex = 50
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 13)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "Gesch-Gewicht (mg)"
        '
        'N_ChrM
        '
        Me.N_ChrM.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.N_ChrM.Location = New System.Drawing.Point(16, 56)
        Me.N_ChrM.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.N_ChrM.Minimum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.N_ChrM.Name = "N_ChrM"
        Me.N_ChrM.Size = New System.Drawing.Size(50, 20)
        Me.N_ChrM.TabIndex = 48
        Me.N_ChrM.Value = New Decimal(New Integer() {480, 0, 0, 0})
        '
        'L_ChrEEinh
        '
        Me.L_ChrEEinh.AutoSize = True
        Me.L_ChrEEinh.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_ChrEEinh.Location = New System.Drawing.Point(83, 139)
        Me.L_ChrEEinh.Name = "L_ChrEEinh"
        Me.L_ChrEEinh.Size = New System.Drawing.Size(25, 29)
        Me.L_ChrEEinh.TabIndex = 47
        Me.L_ChrEEinh.Text = "J"
        Me.L_ChrEEinh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_ChrEWert
        '
        Me.L_ChrEWert.AutoSize = True
        Me.L_ChrEWert.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_ChrEWert.Location = New System.Drawing.Point(11, 139)
        Me.L_ChrEWert.Name = "L_ChrEWert"
        Me.L_ChrEWert.Size = New System.Drawing.Size(71, 29)
        Me.L_ChrEWert.TabIndex = 46
        Me.L_ChrEWert.Text = "000,0"
        Me.L_ChrEWert.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 13)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "Messlänge (mm)"
        '
        'N_ChrS
        '
        Me.N_ChrS.Location = New System.Drawing.Point(16, 18)
        Me.N_ChrS.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.N_ChrS.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.N_ChrS.Name = "N_ChrS"
        Me.N_ChrS.Size = New System.Drawing.Size(50, 20)
        Me.N_ChrS.TabIndex = 44
        Me.N_ChrS.Value = New Decimal(New Integer() {240, 0, 0, 0})
        '
        'L_ChrVEinh
        '
        Me.L_ChrVEinh.AutoSize = True
        Me.L_ChrVEinh.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_ChrVEinh.Location = New System.Drawing.Point(83, 111)
        Me.L_ChrVEinh.Name = "L_ChrVEinh"
        Me.L_ChrVEinh.Size = New System.Drawing.Size(52, 29)
        Me.L_ChrVEinh.TabIndex = 42
        Me.L_ChrVEinh.Text = "m/s"
        Me.L_ChrVEinh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_ChrVWert
        '
        Me.L_ChrVWert.AutoSize = True
        Me.L_ChrVWert.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_ChrVWert.Location = New System.Drawing.Point(11, 111)
        Me.L_ChrVWert.Name = "L_ChrVWert"
        Me.L_ChrVWert.Size = New System.Drawing.Size(71, 29)
        Me.L_ChrVWert.TabIndex = 41
        Me.L_ChrVWert.Text = "000,0"
        Me.L_ChrVWert.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_Chrono
        '
        Me.L_Chrono.AutoSize = True
        Me.L_Chrono.Location = New System.Drawing.Point(144, 9)
        Me.L_Chrono.Name = "L_Chrono"
        Me.L_Chrono.Size = New System.Drawing.Size(45, 13)
        Me.L_Chrono.TabIndex = 40
        Me.L_Chrono.Text = "Hilfetext"
        '
        'T_Neig
        '
        Me.T_Neig.Controls.Add(Me.B_NeigConv)
        Me.T_Neig.Controls.Add(Me.Label6)
        Me.T_Neig.Controls.Add(Me.Label4)
        Me.T_Neig.Controls.Add(Me.Label3)
        Me.T_Neig.Controls.Add(Me.TB_NeigZ)
        Me.T_Neig.Controls.Add(Me.TB_NeigY)
        Me.T_Neig.Controls.Add(Me.TB_NeigX)
        Me.T_Neig.Controls.Add(Me.B_Neig)
        Me.T_Neig.Controls.Add(Me.L_Neig)
        Me.T_Neig.Location = New System.Drawing.Point(4, 22)
        Me.T_Neig.Name = "T_Neig"
        Me.T_Neig.Size = New System.Drawing.Size(448, 177)
        Me.T_Neig.TabIndex = 10
        Me.T_Neig.Text = "Neigungsmessung"
        Me.T_Neig.UseVisualStyleBackColor = True
        '
        'B_NeigConv
        '
        Me.B_NeigConv.Location = New System.Drawing.Point(285, 138)
        Me.B_NeigConv.Name = "B_NeigConv"
        Me.B_NeigConv.Size = New System.Drawing.Size(153, 36)
        Me.B_NeigConv.TabIndex = 31
        Me.B_NeigConv.Text = "dat-File in csv umwandeln"
        Me.B_NeigConv.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 118)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(14, 13)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Z"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(14, 13)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Y"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(14, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "X"
        '
        'TB_NeigZ
        '
        Me.TB_NeigZ.Location = New System.Drawing.Point(16, 113)
        Me.TB_NeigZ.Maximum = 65535
        Me.TB_NeigZ.Name = "TB_NeigZ"
        Me.TB_NeigZ.Size = New System.Drawing.Size(429, 42)
        Me.TB_NeigZ.TabIndex = 26
        Me.TB_NeigZ.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'TB_NeigY
        '
        Me.TB_NeigY.Location = New System.Drawing.Point(16, 84)
        Me.TB_NeigY.Maximum = 65535
        Me.TB_NeigY.Name = "TB_NeigY"
        Me.TB_NeigY.Size = New System.Drawing.Size(429, 42)
        Me.TB_NeigY.TabIndex = 25
        Me.TB_NeigY.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'TB_NeigX
        '
        Me.TB_NeigX.Location = New System.Drawing.Point(16, 56)
        Me.TB_NeigX.Maximum = 65535
        Me.TB_NeigX.Name = "TB_NeigX"
        Me.TB_NeigX.Size = New System.Drawing.Size(429, 42)
        Me.TB_NeigX.TabIndex = 24
        Me.TB_NeigX.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'B_Neig
        '
        Me.B_Neig.Location = New System.Drawing.Point(25, 12)
        Me.B_Neig.Name = "B_Neig"
        Me.B_Neig.Size = New System.Drawing.Size(133, 29)
        Me.B_Neig.TabIndex = 23
        Me.B_Neig.Text = "Init/Start"
        Me.B_Neig.UseVisualStyleBackColor = True
        '
        'L_Neig
        '
        Me.L_Neig.AutoSize = True
        Me.L_Neig.Location = New System.Drawing.Point(172, 12)
        Me.L_Neig.Name = "L_Neig"
        Me.L_Neig.Size = New System.Drawing.Size(45, 13)
        Me.L_Neig.TabIndex = 22
        Me.L_Neig.Text = "Hilfetext"
        '
        'T_TTest
        '
        Me.T_TTest.Controls.Add(Me.L_TTest_3)
        Me.T_TTest.Controls.Add(Me.N_TTest_3)
        Me.T_TTest.Controls.Add(Me.L_TTest_2)
        Me.T_TTest.Controls.Add(Me.N_TTest_2)
        Me.T_TTest.Controls.Add(Me.L_TTest_1)
        Me.T_TTest.Controls.Add(Me.N_TTest_1)
        Me.T_TTest.Controls.Add(Me.G_TTest)
        Me.T_TTest.Controls.Add(Me.B_TTestExec)
        Me.T_TTest.Controls.Add(Me.L_TTest)
        Me.T_TTest.Controls.Add(Me.C_TTest)
        Me.T_TTest.Location = New System.Drawing.Point(4, 22)
        Me.T_TTest.Name = "T_TTest"
        Me.T_TTest.Size = New System.Drawing.Size(448, 177)
        Me.T_TTest.TabIndex = 12
        Me.T_TTest.Text = "Transistortest"
        Me.T_TTest.UseVisualStyleBackColor = True
        '
        'L_TTest_3
        '
        Me.L_TTest_3.AutoSize = True
        Me.L_TTest_3.Location = New System.Drawing.Point(96, 95)
        Me.L_TTest_3.Name = "L_TTest_3"
        Me.L_TTest_3.Size = New System.Drawing.Size(14, 13)
        Me.L_TTest_3.TabIndex = 60
        Me.L_TTest_3.Text = "E"
        '
        'N_TTest_3
        '
        Me.N_TTest_3.Location = New System.Drawing.Point(88, 111)
        Me.N_TTest_3.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.N_TTest_3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.N_TTest_3.Name = "N_TTest_3"
        Me.N_TTest_3.Size = New System.Drawing.Size(36, 20)
        Me.N_TTest_3.TabIndex = 59
        Me.N_TTest_3.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'L_TTest_2
        '
        Me.L_TTest_2.AutoSize = True
        Me.L_TTest_2.Location = New System.Drawing.Point(54, 95)
        Me.L_TTest_2.Name = "L_TTest_2"
        Me.L_TTest_2.Size = New System.Drawing.Size(14, 13)
        Me.L_TTest_2.TabIndex = 58
        Me.L_TTest_2.Text = "C"
        '
        'N_TTest_2
        '
        Me.N_TTest_2.Location = New System.Drawing.Point(46, 111)
        Me.N_TTest_2.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.N_TTest_2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.N_TTest_2.Name = "N_TTest_2"
        Me.N_TTest_2.Size = New System.Drawing.Size(36, 20)
        Me.N_TTest_2.TabIndex = 57
        Me.N_TTest_2.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'L_TTest_1
        '
        Me.L_TTest_1.AutoSize = True
        Me.L_TTest_1.Location = New System.Drawing.Point(14, 95)
        Me.L_TTest_1.Name = "L_TTest_1"
        Me.L_TTest_1.Size = New System.Drawing.Size(14, 13)
        Me.L_TTest_1.TabIndex = 56
        Me.L_TTest_1.Text = "B"
        '
        'N_TTest_1
        '
        Me.N_TTest_1.Location = New System.Drawing.Point(6, 111)
        Me.N_TTest_1.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.N_TTest_1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.N_TTest_1.Name = "N_TTest_1"
        Me.N_TTest_1.Size = New System.Drawing.Size(36, 20)
        Me.N_TTest_1.TabIndex = 55
        Me.N_TTest_1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'G_TTest
        '
        Me.G_TTest.Controls.Add(Me.R_TTest_Pol1)
        Me.G_TTest.Controls.Add(Me.R_TTest_Pol2)
        Me.G_TTest.Location = New System.Drawing.Point(11, 38)
        Me.G_TTest.Name = "G_TTest"
        Me.G_TTest.Size = New System.Drawing.Size(71, 52)
        Me.G_TTest.TabIndex = 54
        Me.G_TTest.TabStop = False
        Me.G_TTest.Text = "Polarität"
        '
        'R_TTest_Pol1
        '
        Me.R_TTest_Pol1.AutoSize = True
        Me.R_TTest_Pol1.Checked = True
        Me.R_TTest_Pol1.Location = New System.Drawing.Point(6, 15)
        Me.R_TTest_Pol1.Name = "R_TTest_Pol1"
        Me.R_TTest_Pol1.Size = New System.Drawing.Size(48, 17)
        Me.R_TTest_Pol1.TabIndex = 52
        Me.R_TTest_Pol1.TabStop = True
        Me.R_TTest_Pol1.Text = "NPN"
        Me.R_TTest_Pol1.UseVisualStyleBackColor = True
        '
        'R_TTest_Pol2
        '
        Me.R_TTest_Pol2.AutoSize = True
        Me.R_TTest_Pol2.Location = New System.Drawing.Point(6, 32)
        Me.R_TTest_Pol2.Name = "R_TTest_Pol2"
        Me.R_TTest_Pol2.Size = New System.Drawing.Size(47, 17)
        Me.R_TTest_Pol2.TabIndex = 53
        Me.R_TTest_Pol2.Text = "PNP"
        Me.R_TTest_Pol2.UseVisualStyleBackColor = True
        '
        'B_TTestExec
        '
        Me.B_TTestExec.Location = New System.Drawing.Point(6, 137)
        Me.B_TTestExec.Name = "B_TTestExec"
        Me.B_TTestExec.Size = New System.Drawing.Size(84, 37)
        Me.B_TTestExec.TabIndex = 51
        Me.B_TTestExec.Text = "Ausführen"
        Me.B_TTestExec.UseVisualStyleBackColor = True
        '
        'L_TTest
        '
        Me.L_TTest.AutoSize = True
        Me.L_TTest.Location = New System.Drawing.Point(126, 10)
        Me.L_TTest.Name = "L_TTest"
        Me.L_TTest.Size = New System.Drawing.Size(45, 13)
        Me.L_TTest.TabIndex = 50
        Me.L_TTest.Text = "Hilfetext"
        '
        'C_TTest
        '
        Me.C_TTest.FormattingEnabled = True
        Me.C_TTest.Location = New System.Drawing.Point(11, 11)
        Me.C_TTest.Name = "C_TTest"
        Me.C_TTest.Size = New System.Drawing.Size(108, 21)
        Me.C_TTest.TabIndex = 49
        '
        'T_DTest
        '
        Me.T_DTest.Controls.Add(Me.L_DTAlert)
        Me.T_DTest.Controls.Add(Me.G_DTest)
        Me.T_DTest.Controls.Add(Me.Ck_DTProt)
        Me.T_DTest.Controls.Add(Me.Label7)
        Me.T_DTest.Controls.Add(Me.Label8)
        Me.T_DTest.Controls.Add(Me.Label9)
        Me.T_DTest.Controls.Add(Me.Label10)
        Me.T_DTest.Controls.Add(Me.L_DTvr)
        Me.T_DTest.Controls.Add(Me.L_DTvf)
        Me.T_DTest.Controls.Add(Me.L_DTHelp)
        Me.T_DTest.Controls.Add(Me.B_DTStart)
        Me.T_DTest.Location = New System.Drawing.Point(4, 22)
        Me.T_DTest.Name = "T_DTest"
        Me.T_DTest.Size = New System.Drawing.Size(448, 177)
        Me.T_DTest.TabIndex = 13
        Me.T_DTest.Text = "Diodentest"
        Me.T_DTest.UseVisualStyleBackColor = True
        '
        'L_DTAlert
        '
        Me.L_DTAlert.AutoSize = True
        Me.L_DTAlert.ForeColor = System.Drawing.Color.Red
        Me.L_DTAlert.Location = New System.Drawing.Point(171, 84)
        Me.L_DTAlert.Name = "L_DTAlert"
        Me.L_DTAlert.Size = New System.Drawing.Size(45, 13)
        Me.L_DTAlert.TabIndex = 61
        Me.L_DTAlert.Text = "Hilfetext"
        '
        'G_DTest
        '
        Me.G_DTest.Controls.Add(Me.R_DTest_15)
        Me.G_DTest.Controls.Add(Me.R_DTest_38)
        Me.G_DTest.Location = New System.Drawing.Point(94, 6)
        Me.G_DTest.Name = "G_DTest"
        Me.G_DTest.Size = New System.Drawing.Size(71, 52)
        Me.G_DTest.TabIndex = 60
        Me.G_DTest.TabStop = False
        Me.G_DTest.Text = "Vmax"
        '
        'R_DTest_15
        '
        Me.R_DTest_15.AutoSize = True
        Me.R_DTest_15.Checked = True
        Me.R_DTest_15.Location = New System.Drawing.Point(6, 15)
        Me.R_DTest_15.Name = "R_DTest_15"
        Me.R_DTest_15.Size = New System.Drawing.Size(47, 17)
        Me.R_DTest_15.TabIndex = 52
        Me.R_DTest_15.TabStop = True
        Me.R_DTest_15.Text = "15 V"
        Me.R_DTest_15.UseVisualStyleBackColor = True
        '
        'R_DTest_38
        '
        Me.R_DTest_38.AutoSize = True
        Me.R_DTest_38.Location = New System.Drawing.Point(6, 32)
        Me.R_DTest_38.Name = "R_DTest_38"
        Me.R_DTest_38.Size = New System.Drawing.Size(47, 17)
        Me.R_DTest_38.TabIndex = 53
        Me.R_DTest_38.Text = "38 V"
        Me.R_DTest_38.UseVisualStyleBackColor = True
        '
        'Ck_DTProt
        '
        Me.Ck_DTProt.AutoSize = True
        Me.Ck_DTProt.Location = New System.Drawing.Point(15, 61)
        Me.Ck_DTProt.Name = "Ck_DTProt"
        Me.Ck_DTProt.Size = New System.Drawing.Size(90, 17)
        Me.Ck_DTProt.TabIndex = 59
        Me.Ck_DTProt.Text = "Protokollieren"
        Me.Ck_DTProt.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 130)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 13)
        Me.Label7.TabIndex = 58
        Me.Label7.Text = "Sperr-Spannung:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(109, 13)
        Me.Label8.TabIndex = 57
        Me.Label8.Text = "Durchlass-Spannung:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(82, 141)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(28, 29)
        Me.Label9.TabIndex = 56
        Me.Label9.Text = "V"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(80, 97)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(28, 29)
        Me.Label10.TabIndex = 55
        Me.Label10.Text = "V"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_DTvr
        '
        Me.L_DTvr.AutoSize = True
        Me.L_DTvr.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_DTvr.Location = New System.Drawing.Point(9, 141)
        Me.L_DTvr.Name = "L_DTvr"
        Me.L_DTvr.Size = New System.Drawing.Size(71, 29)
        Me.L_DTvr.TabIndex = 54
        Me.L_DTvr.Text = "00,00"
        Me.L_DTvr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_DTvf
        '
        Me.L_DTvf.AutoSize = True
        Me.L_DTvf.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_DTvf.Location = New System.Drawing.Point(9, 97)
        Me.L_DTvf.Name = "L_DTvf"
        Me.L_DTvf.Size = New System.Drawing.Size(71, 29)
        Me.L_DTvf.TabIndex = 53
        Me.L_DTvf.Text = "00,00"
        Me.L_DTvf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_DTHelp
        '
        Me.L_DTHelp.AutoSize = True
        Me.L_DTHelp.Location = New System.Drawing.Point(171, 14)
        Me.L_DTHelp.Name = "L_DTHelp"
        Me.L_DTHelp.Size = New System.Drawing.Size(45, 13)
        Me.L_DTHelp.TabIndex = 52
        Me.L_DTHelp.Text = "Hilfetext"
        '
        'B_DTStart
        '
        Me.B_DTStart.Location = New System.Drawing.Point(16, 14)
        Me.B_DTStart.Name = "B_DTStart"
        Me.B_DTStart.Size = New System.Drawing.Size(64, 33)
        Me.B_DTStart.TabIndex = 51
        Me.B_DTStart.Text = "Start"
        Me.B_DTStart.UseVisualStyleBackColor = True
        '
        'L_Status
        '
        Me.L_Status.AutoSize = True
        Me.L_Status.Location = New System.Drawing.Point(348, 9)
        Me.L_Status.Name = "L_Status"
        Me.L_Status.Size = New System.Drawing.Size(24, 13)
        Me.L_Status.TabIndex = 47
        Me.L_Status.Text = "Idle"
        '
        'L_Erg
        '
        Me.L_Erg.AutoSize = True
        Me.L_Erg.Location = New System.Drawing.Point(348, 27)
        Me.L_Erg.Name = "L_Erg"
        Me.L_Erg.Size = New System.Drawing.Size(22, 13)
        Me.L_Erg.TabIndex = 48
        Me.L_Erg.Text = "OK"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(279, 28)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(25, 13)
        Me.Label44.TabIndex = 49
        Me.Label44.Text = ".dat"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Mainform
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(467, 259)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.L_Erg)
        Me.Controls.Add(Me.L_Status)
        Me.Controls.Add(Me.TabTool)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.T_File)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboCOMPorts)
        Me.Controls.Add(Me.B_Connect)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "Mainform"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "PIC-Max"
        Me.TabTool.ResumeLayout(False)
        Me.T_SDKarte.ResumeLayout(False)
        Me.T_SDKarte.PerformLayout()
        CType(Me.N_SDClust, System.ComponentModel.ISupportInitialize).EndInit()
        Me.T_I2C.ResumeLayout(False)
        Me.T_I2C.PerformLayout()
        CType(Me.N_I2CDt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_I2CCt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_I2CAd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.T_Dell.ResumeLayout(False)
        Me.T_Dell.PerformLayout()
        Me.T_Freq.ResumeLayout(False)
        Me.T_Freq.PerformLayout()
        Me.T_LC.ResumeLayout(False)
        Me.T_LC.PerformLayout()
        CType(Me.N_LCadd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.T_RCg.ResumeLayout(False)
        Me.T_RCg.PerformLayout()
        Me.RC_Group.ResumeLayout(False)
        Me.RC_Group.PerformLayout()
        Me.T_Puls.ResumeLayout(False)
        Me.T_Puls.PerformLayout()
        Me.T_Chrono.ResumeLayout(False)
        Me.T_Chrono.PerformLayout()
        CType(Me.List_Chr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_ChrM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_ChrS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.T_Neig.ResumeLayout(False)
        Me.T_Neig.PerformLayout()
        CType(Me.TB_NeigZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TB_NeigY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TB_NeigX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.T_TTest.ResumeLayout(False)
        Me.T_TTest.PerformLayout()
        CType(Me.N_TTest_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_TTest_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_TTest_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.G_TTest.ResumeLayout(False)
        Me.G_TTest.PerformLayout()
        Me.T_DTest.ResumeLayout(False)
        Me.T_DTest.PerformLayout()
        Me.G_DTest.ResumeLayout(False)
        Me.G_DTest.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
