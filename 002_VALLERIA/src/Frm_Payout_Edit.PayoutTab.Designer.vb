Partial Class Frm_Payout_Edit
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControlPayout As System.Windows.Forms.TabControl
    Friend WithEvents TabPagePayout1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPagePayout2 As System.Windows.Forms.TabPage
    Friend WithEvents LabelPayout1 As System.Windows.Forms.Label
    Friend WithEvents LabelPayout2 As System.Windows.Forms.Label
    Friend WithEvents LabelPayout3 As System.Windows.Forms.Label
    Friend WithEvents LabelPayout4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPayout1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelPayout5 As System.Windows.Forms.Label
    Friend WithEvents LabelPayout6 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPayout2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPayout1 As System.Windows.Forms.Button
    Friend WithEvents LabelPayout7 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPayout3 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPayout2 As System.Windows.Forms.Button
    Friend WithEvents ButtonPayout3 As System.Windows.Forms.Button
    Friend WithEvents ButtonPayout4 As System.Windows.Forms.Button
    Friend WithEvents LabelPayout8 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPayout4 As System.Windows.Forms.TextBox
    Friend WithEvents LabelPayout9 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPayout5 As System.Windows.Forms.TextBox
    Friend WithEvents LabelPayout10 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPayout6 As System.Windows.Forms.TextBox
    Friend WithEvents LabelPayout11 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPayout7 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxPayout1 As System.Windows.Forms.ComboBox
End Class
