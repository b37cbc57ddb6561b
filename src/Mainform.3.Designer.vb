Partial Class Mainform
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents L_LCaddt As System.Windows.Forms.Label
    Friend WithEvents L_LCadd As System.Windows.Forms.Label
    Friend WithEvents N_LCadd As System.Windows.Forms.NumericUpDown
    Friend WithEvents T_RCg As System.Windows.Forms.TabPage
    Friend WithEvents Ck_RCProt As System.Windows.Forms.CheckBox
    Friend WithEvents L_RCEinh2 As System.Windows.Forms.Label
    Friend WithEvents L_RCEinh1 As System.Windows.Forms.Label
    Friend WithEvents L_RCWert2 As System.Windows.Forms.Label
    Friend WithEvents L_RCWert1 As System.Windows.Forms.Label
    Friend WithEvents L_RC As System.Windows.Forms.Label
    Friend WithEvents C_RC As System.Windows.Forms.ComboBox
    Friend WithEvents RC_Group As System.Windows.Forms.GroupBox
    Friend WithEvents RC_RAuto As System.Windows.Forms.RadioButton
    Friend WithEvents RC_R0 As System.Windows.Forms.RadioButton
    Friend WithEvents RC_R2 As System.Windows.Forms.RadioButton
    Friend WithEvents RC_R1 As System.Windows.Forms.RadioButton
    Friend WithEvents RC_R3 As System.Windows.Forms.RadioButton
    Public WithEvents B_FStart As System.Windows.Forms.Button
    Friend WithEvents B_LCStart As System.Windows.Forms.Button
    Friend WithEvents B_RCStart As System.Windows.Forms.Button
    Friend WithEvents B_ChrStart As System.Windows.Forms.Button
    Friend WithEvents L_LCExpl2 As System.Windows.Forms.Label
    Friend WithEvents L_LCExpl1 As System.Windows.Forms.Label
    Friend WithEvents L_RCExpl2 As System.Windows.Forms.Label
    Friend WithEvents L_RCExpl1 As System.Windows.Forms.Label
    Friend WithEvents B_NeigConv As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Ck_LCPraez As System.Windows.Forms.CheckBox
    Friend WithEvents T_TTest As System.Windows.Forms.TabPage
    Friend WithEvents B_TTestExec As System.Windows.Forms.Button
    Friend WithEvents L_TTest As System.Windows.Forms.Label
    Friend WithEvents C_TTest As System.Windows.Forms.ComboBox
    Friend WithEvents List_Chr As System.Windows.Forms.DataGridView
    Friend WithEvents Typ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Geschw As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Energie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents B_ChrClr As System.Windows.Forms.Button
    Friend WithEvents G_TTest As System.Windows.Forms.GroupBox
    Friend WithEvents R_TTest_Pol1 As System.Windows.Forms.RadioButton
    Friend WithEvents R_TTest_Pol2 As System.Windows.Forms.RadioButton
    Friend WithEvents L_TTest_3 As System.Windows.Forms.Label
    Friend WithEvents N_TTest_3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents L_TTest_2 As System.Windows.Forms.Label
    Friend WithEvents N_TTest_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents L_TTest_1 As System.Windows.Forms.Label
    Friend WithEvents N_TTest_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents T_DTest As System.Windows.Forms.TabPage
    Friend WithEvents B_DTStart As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents L_DTvr As System.Windows.Forms.Label
    Friend WithEvents L_DTvf As System.Windows.Forms.Label
    Friend WithEvents L_DTHelp As System.Windows.Forms.Label
    Friend WithEvents G_DTest As System.Windows.Forms.GroupBox
    Friend WithEvents R_DTest_15 As System.Windows.Forms.RadioButton
    Friend WithEvents R_DTest_38 As System.Windows.Forms.RadioButton
    Friend WithEvents Ck_DTProt As System.Windows.Forms.CheckBox
    Friend WithEvents L_DTAlert As System.Windows.Forms.Label


End Class
