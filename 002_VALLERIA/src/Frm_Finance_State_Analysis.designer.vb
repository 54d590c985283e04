Partial Class Frm_Finance_State_Analysis
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Button_Search_Quan As System.Windows.Forms.Button
    Friend WithEvents Button_Clear_Quan As System.Windows.Forms.Button
    Friend WithEvents Button_Search_NF As System.Windows.Forms.Button
    Friend WithEvents GroupBox_Quan As System.Windows.Forms.GroupBox
    Friend WithEvents Label_Quan1 As System.Windows.Forms.Label
    Friend WithEvents Label_Quan1_Unit As System.Windows.Forms.Label
    Friend WithEvents TextBox_Quan1 As System.Windows.Forms.TextBox
    Friend WithEvents Label_Quan2 As System.Windows.Forms.Label
    Friend WithEvents Label_Quan2_Unit As System.Windows.Forms.Label
    Friend WithEvents TextBox_Quan2 As System.Windows.Forms.TextBox
    Friend WithEvents Label_Quan3 As System.Windows.Forms.Label
    Friend WithEvents Label_Quan3_Unit As System.Windows.Forms.Label
    Friend WithEvents TextBox_Quan3 As System.Windows.Forms.TextBox
    Friend WithEvents Label_Quan4 As System.Windows.Forms.Label
    Friend WithEvents Label_Quan4_Unit As System.Windows.Forms.Label
    Friend WithEvents TextBox_Quan4 As System.Windows.Forms.TextBox
    Friend WithEvents Label_Quan5 As System.Windows.Forms.Label
    Friend WithEvents Label_Quan5_Unit As System.Windows.Forms.Label
    Friend WithEvents TextBox_Quan5 As System.Windows.Forms.TextBox
    Friend WithEvents Label_Quan6 As System.Windows.Forms.Label
    Friend WithEvents Label_Quan6_Unit As System.Windows.Forms.Label
    Friend WithEvents TextBox_Quan6 As System.Windows.Forms.TextBox
    Friend WithEvents Label_Quan7 As System.Windows.Forms.Label
    Friend WithEvents Label_Quan7_Unit As System.Windows.Forms.Label
    Friend WithEvents TextBox_Quan7 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox_NF As System.Windows.Forms.GroupBox
    Friend WithEvents Label_NF1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_NF1_Min As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_NF1_Max As System.Windows.Forms.TextBox
    Friend WithEvents Label_NF2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_NF2_Min As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_NF2_Max As System.Windows.Forms.TextBox
End Class
