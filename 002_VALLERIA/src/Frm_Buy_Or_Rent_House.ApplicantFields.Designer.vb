Partial Class Frm_Buy_Or_Rent_House
    Inherits System.Windows.Forms.Form

    Friend WithEvents Txt_Hous_Dyh As System.Windows.Forms.TextBox
    Friend WithEvents Lab_Dsh As System.Windows.Forms.Label
    Friend WithEvents Txt_Fangchan_Zjh As System.Windows.Forms.TextBox
    Friend WithEvents Lab_Sfzhm As System.Windows.Forms.Label
    Friend WithEvents Txt_Jujiao_Ddz As System.Windows.Forms.TextBox
    Friend WithEvents Lab_Ddz As System.Windows.Forms.Label
    Friend WithEvents Txt_Hous_Sqr As System.Windows.Forms.TextBox
    Friend WithEvents Lab_Sqr As System.Windows.Forms.Label
    Friend WithEvents Txt_Jujiao_Cqzh As System.Windows.Forms.TextBox
    Friend WithEvents Lab_Cqzh As System.Windows.Forms.Label
    Friend WithEvents Txt_Danwei_Tele As System.Windows.Forms.TextBox
    Friend WithEvents Lab_Tel As System.Windows.Forms.Label
    Friend WithEvents Txt_Jb As System.Windows.Forms.TextBox
    Friend WithEvents Lab_Jb As System.Windows.Forms.Label
    Friend WithEvents Txt_Pesonal_Tele As System.Windows.Forms.TextBox
    Friend WithEvents Lab_Grtel As System.Windows.Forms.Label
    Friend WithEvents Txt_Minzu As System.Windows.Forms.TextBox
    Friend WithEvents Lab_Mz As System.Windows.Forms.Label
    Friend WithEvents Txt_Hukou As System.Windows.Forms.TextBox
    Friend WithEvents Lab_Hukou As System.Windows.Forms.Label
    Friend WithEvents Txt_Danwei_Name As System.Windows.Forms.TextBox
    Friend WithEvents Lab_Name As System.Windows.Forms.Label
    Friend WithEvents Txt_Zzm As System.Windows.Forms.TextBox
    Friend WithEvents Lab_Zzm As System.Windows.Forms.Label
    Friend WithEvents Txt_Pesonal_Sfzh As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Lab_Sfzh_1 As System.Windows.Forms.Label
    Friend WithEvents Txt_Xwnx As System.Windows.Forms.TextBox
    Friend WithEvents Lab_Nx As System.Windows.Forms.Label
    Friend WithEvents Txt_Pesonal_Name As System.Windows.Forms.TextBox
    Friend WithEvents Lab_Xm As System.Windows.Forms.Label
    Friend WithEvents Txt_Jtwt As System.Windows.Forms.TextBox
    Friend WithEvents Lab_Jtwt As System.Windows.Forms.Label
    Friend WithEvents Txt_Sqzt As System.Windows.Forms.TextBox
    Friend WithEvents Lab_Sqzt As System.Windows.Forms.Label
End Class
