Partial Class Frm_System_Option
  Inherits System.Windows.Forms.Form

  Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
  Friend WithEvents ButtonPath As System.Windows.Forms.Button
  Friend WithEvents TextBoxPath As System.Windows.Forms.TextBox
  Friend WithEvents LabelPicPath As System.Windows.Forms.Label
  Friend WithEvents ButtonAddress3 As System.Windows.Forms.Button
  Friend WithEvents ButtonAddress4 As System.Windows.Forms.Button
  Friend WithEvents CheckBoxPicSetting As System.Windows.Forms.CheckBox
  Friend WithEvents WMP5 As AxWMPLib.AxWindowsMediaPlayer
  Friend WithEvents CmdRecoveryDefaultData As System.Windows.Forms.Button
  Friend WithEvents CmdOwnerGetAccess As System.Windows.Forms.Button
  Friend WithEvents CmdAccessToExcel As System.Windows.Forms.Button
  Friend WithEvents CmdEditAnswer As System.Windows.Forms.Button
  Friend WithEvents CmdAccessToExcel_T As System.Windows.Forms.Button
  Friend WithEvents cmd_FuZhuInput As System.Windows.Forms.Button
  Friend WithEvents cmd_FuZhuInput_1 As System.Windows.Forms.Button
  Friend WithEvents txt_ListeningPath As System.Windows.Forms.TextBox
  Friend WithEvents txt_FileName_1 As System.Windows.Forms.TextBox
  Friend WithEvents AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
  Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
  Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
  Friend WithEvents LabelMemo As System.Windows.Forms.Label
  Friend WithEvents GroupboxSite As System.Windows.Forms.GroupBox
  Friend WithEvents LabelMode As System.Windows.Forms.Label
  Friend WithEvents ComboBoxMode As System.Windows.Forms.ComboBox
  Friend WithEvents LabeBaudRate As System.Windows.Forms.Label
  Friend WithEvents CheckBoxSiteName As System.Windows.Forms.CheckBox
  Friend WithEvents LabelSiteName As System.Windows.Forms.Label
  Friend WithEvents TextBoxSiteName As System.Windows.Forms.TextBox
  Friend WithEvents CheckBoxSintName As System.Windows.Forms.CheckBox
  Friend WithEvents LabelSinameName As System.Windows.Forms.Label
  Friend WithEvents TextBoxSiteNo As System.Windows.Forms.TextBox
  Friend WithEvents GroupBoxTitle As System.Windows.Forms.GroupBox
  Friend WithEvents LabelSiteNo As System.Windows.Forms.Label
  Friend WithEvents TextBoxTitle1 As System.Windows.Forms.TextBox
  Friend WithEvents LabeTitle2 As System.Windows.Forms.Label
  Friend WithEvents TextBoxTitle2 As System.Windows.Forms.TextBox
  Friend WithEvents LabelTitle3 As System.Windows.Forms.Label
  Friend WithEvents TextBoxTitle3 As System.Windows.Forms.TextBox
  Friend WithEvents GroupBoxPrint As System.Windows.Forms.GroupBox
  Friend WithEvents LabelPrint As System.Windows.Forms.Label

End Class
