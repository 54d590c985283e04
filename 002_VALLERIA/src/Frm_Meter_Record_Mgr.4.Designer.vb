Partial Class Frm_Meter_Record_Mgr
    Inherits System.Windows.Forms.Form

End Class
