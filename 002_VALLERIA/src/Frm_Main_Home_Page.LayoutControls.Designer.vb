Partial Class Frm_Main_Home_Page
    Inherits System.Windows.Forms.Form

    Friend WithEvents _Pic_X As System.Windows.Forms.PictureBox
    Friend WithEvents _Pic_Y As System.Windows.Forms.PictureBox
    Friend WithEvents _Timer2 As System.Windows.Forms.Timer
    Friend WithEvents _LblHouse As System.Windows.Forms.Label
    Friend WithEvents _LblOpen As System.Windows.Forms.Label
    Friend WithEvents _ToolTipName As System.Windows.Forms.ToolTip
    Friend WithEvents _LblLoginName As System.Windows.Forms.Label
    Friend WithEvents _PnlLeft As System.Windows.Forms.Panel
    Friend WithEvents _PnlClient As System.Windows.Forms.Panel
    Friend WithEvents _PnlCloseAll As System.Windows.Forms.Panel
    Friend WithEvents _PnlCloseNow As System.Windows.Forms.Panel
    Friend WithEvents _PnlClose_ForReset As System.Windows.Forms.Panel
    Friend WithEvents _PnlBodyTable_Lab As System.Windows.Forms.Panel
    Friend WithEvents _TabCtrlF As System.Windows.Forms.TabControl
    Friend WithEvents _Tab_First As System.Windows.Forms.TabPage
    Friend WithEvents _KztTab As System.Windows.Forms.TabPage
    Friend WithEvents _Tab_Hzda As System.Windows.Forms.TabPage
    Friend WithEvents _Lb_Update As System.Windows.Forms.LinkLabel
    Friend WithEvents _LabKbz As System.Windows.Forms.Label
    Friend WithEvents _PnlIDLabel_1 As System.Windows.Forms.Panel
    Friend WithEvents _PnlIDLabel As System.Windows.Forms.Panel
    Friend WithEvents _Pnl_Right As System.Windows.Forms.Panel
    Friend WithEvents _PnlInTable As System.Windows.Forms.Panel
    Friend WithEvents _PnlTable_up As System.Windows.Forms.Panel
    Friend WithEvents _PnlTableLeft As System.Windows.Forms.Panel
    Friend WithEvents _PnlTableRight As System.Windows.Forms.Panel
    Friend WithEvents _PnlTable_Buttom As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents _LabPageLb As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents LabRegNo As System.Windows.Forms.Label
    Friend WithEvents _TextValue As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel

End Class
