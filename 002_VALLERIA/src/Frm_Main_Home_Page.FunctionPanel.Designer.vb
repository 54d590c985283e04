Partial Class Frm_Main_Home_Page
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel_Menu As System.Windows.Forms.Panel
    Friend WithEvents Panel_Function As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Function_Main_Home_Page As System.Windows.Forms.Label
    Friend WithEvents Lbl_PlaceonFunction_Main_Home_Page As System.Windows.Forms.Label
    Friend WithEvents Lbl_Register_Function_Main_Home_Page As System.Windows.Forms.Label
    Friend WithEvents Lbl_PD_or_Mas_Function_Main_Home_Page As System.Windows.Forms.Label
    Friend WithEvents Lbl_Student_Function_Main_Home_Page As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Btn_ArrowLeft_MainHomePage As System.Windows.Forms.Button
    Friend WithEvents Btn_ArrowRight_MainHomePage As System.Windows.Forms.Button
    Friend WithEvents LinkLabel9 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel8 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel7 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
End Class
