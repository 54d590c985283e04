Partial Class Frm_System_Option
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelOption1 As System.Windows.Forms.Label
    Friend WithEvents LabelOption2 As System.Windows.Forms.Label
    Friend WithEvents NumericOption1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelOption3 As System.Windows.Forms.Label
    Friend WithEvents LabelOption4 As System.Windows.Forms.Label
    Friend WithEvents NumericOption2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelOption5 As System.Windows.Forms.Label
    Friend WithEvents LabelOption6 As System.Windows.Forms.Label
    Friend WithEvents ComboOption1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckOption1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckOption2 As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonOption1 As System.Windows.Forms.Button
    Friend WithEvents ButtonOption2 As System.Windows.Forms.Button
    Friend WithEvents TextOption1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonOption3 As System.Windows.Forms.Button
    Friend WithEvents TextOption2 As System.Windows.Forms.TextBox
    Friend WithEvents TextOption3 As System.Windows.Forms.TextBox
    Friend WithEvents LabelOption7 As System.Windows.Forms.Label
    Friend WithEvents NumericOption3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelOption8 As System.Windows.Forms.Label
    Friend WithEvents ColorDialogOption As System.Windows.Forms.ColorDialog
    Friend WithEvents FolderBrowserDialogOption As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBoxOption As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonBrowseFile As System.Windows.Forms.Button
    Friend WithEvents TextFilePath As System.Windows.Forms.TextBox
    Friend WithEvents LabelFilePath As System.Windows.Forms.Label
    Friend WithEvents TabPageOption As System.Windows.Forms.TabPage
    Friend WithEvents ButtonOption4 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialogOption As System.Windows.Forms.OpenFileDialog
End Class
