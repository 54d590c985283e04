Partial Class Frm_ScreenPhotoBoardTree
    Inherits System.Windows.Forms.Form

End Class
