Partial Class Frm_Calendar_Convert
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtAcG6 As System.Windows.Forms.TextBox
    Friend WithEvents cboAcG2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAcG2 As System.Windows.Forms.Label
    Friend WithEvents cboAcG3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAcG3 As System.Windows.Forms.Label
    Friend WithEvents udAcG2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboAcG1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAcG3 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAcG1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAcG2 As System.Windows.Forms.TextBox
    Friend WithEvents lblAcG4 As System.Windows.Forms.Label
    Friend WithEvents txtAcG7 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtpAcG As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents dtpAcG1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnAcG1 As System.Windows.Forms.Button
    Friend WithEvents btnSolar As System.Windows.Forms.Button
    Friend WithEvents btnAcG2 As System.Windows.Forms.Button
End Class
