Partial Class Frm_Meter_Record_Edit
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblEdit1 As System.Windows.Forms.Label
    Friend WithEvents txtEdit1 As System.Windows.Forms.TextBox
    Friend WithEvents lblEdit2 As System.Windows.Forms.Label
    Friend WithEvents txtEdit2 As System.Windows.Forms.TextBox
    Friend WithEvents lblEdit3 As System.Windows.Forms.Label
    Friend WithEvents txtEdit3 As System.Windows.Forms.TextBox
    Friend WithEvents lblEdit4 As System.Windows.Forms.Label
    Friend WithEvents txtEdit4 As System.Windows.Forms.TextBox
    Friend WithEvents lblEdit5 As System.Windows.Forms.Label
    Friend WithEvents txtEdit5 As System.Windows.Forms.TextBox
    Friend WithEvents lblEdit6 As System.Windows.Forms.Label
    Friend WithEvents txtEdit6 As System.Windows.Forms.TextBox
    Friend WithEvents lblEdit7 As System.Windows.Forms.Label
    Friend WithEvents btnEdit1 As System.Windows.Forms.Button
    Friend WithEvents btnEdit2 As System.Windows.Forms.Button
    Friend WithEvents btnEdit3 As System.Windows.Forms.Button
    Friend WithEvents btnEdit4 As System.Windows.Forms.Button
    Friend WithEvents picEdit1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnEdit5 As System.Windows.Forms.Button
    Friend WithEvents tabPageEdit As System.Windows.Forms.TabPage
    Friend WithEvents dlgOpenFileEdit As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnEdit6 As System.Windows.Forms.Button
    Friend WithEvents txtEdit7 As System.Windows.Forms.TextBox
    Friend WithEvents picEdit2 As System.Windows.Forms.PictureBox
End Class
