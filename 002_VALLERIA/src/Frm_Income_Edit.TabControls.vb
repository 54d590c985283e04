' Declares the controls of an income-editing form as fields: a tab control with two tab pages,
' plus labels, text boxes, two combo boxes and a date picker. Every field is Friend WithEvents, so
' methods in other parts of this partial class can handle their events through Handles clauses,
' and other code in the same assembly can reach them directly. Declaring a field creates no
' control, so each stays Nothing until an instance is assigned. Any access or event wiring must
' therefore happen after that assignment.
Partial Class Frm_Income_Edit
    Inherits System.Windows.Forms.Form

    Friend WithEvents Tab As System.Windows.Forms.TabControl
    Friend WithEvents Page01 As System.Windows.Forms.TabPage
    Friend WithEvents Page2 As System.Windows.Forms.TabPage
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents LblYsbz As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents LabelJllx As System.Windows.Forms.Label
    Friend WithEvents Txtjllx As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents jylsh As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TxtJsbz As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents jszt As System.Windows.Forms.TextBox
    Friend WithEvents zt As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents TxtJgje As System.Windows.Forms.TextBox
    Friend WithEvents LabelBz As System.Windows.Forms.Label
    Friend WithEvents TxtBz As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_Type As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Lr_Type As System.Windows.Forms.Label
    Friend WithEvents LabelDate As System.Windows.Forms.Label
    Friend WithEvents DtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelLx As System.Windows.Forms.Label
    Friend WithEvents Cmb_LX As System.Windows.Forms.ComboBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents TxtSphm As System.Windows.Forms.TextBox
    Friend WithEvents LabelSphm As System.Windows.Forms.Label

End Class
