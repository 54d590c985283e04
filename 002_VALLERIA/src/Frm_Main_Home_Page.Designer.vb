Partial Public Class Frm_Main_Home_Page
    Inherits System.Windows.Forms.Form

    Friend WithEvents contextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LblTeach As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblother As System.Windows.Forms.Label
    Friend WithEvents LblStudent As System.Windows.Forms.Label
    Friend WithEvents lblbaobiao As System.Windows.Forms.Label
    Friend WithEvents LblChengjiHb As System.Windows.Forms.Label
    Friend WithEvents iblZhao As System.Windows.Forms.Label
    Friend WithEvents LblXizhuang As System.Windows.Forms.Label
    Friend WithEvents LblHome As System.Windows.Forms.Label
    Friend WithEvents LblZhao As System.Windows.Forms.Label
    Friend WithEvents nmhxm As System.Windows.Forms.Label
    Friend WithEvents JkJkJ As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Fgkfg As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SdfgS As System.Windows.Forms.Label
    Friend WithEvents ImgRoleTerrace As System.Windows.Forms.PictureBox
    Friend WithEvents ImgStudentTerrace As System.Windows.Forms.PictureBox
    Friend WithEvents ImgHome As System.Windows.Forms.PictureBox
    Friend WithEvents ImgBusiness As System.Windows.Forms.PictureBox
    Friend WithEvents ImgRecruit As System.Windows.Forms.PictureBox
    Friend WithEvents piCtureBox2 As System.Windows.Forms.PictureBox
End Class
