''' <summary>
''' The names the reminder manager uses for the shared recordset, the grid settings, the user's
''' rights and the database, and the helpers it calls as FormFunction.X and DataInfo.X.
''' </summary>
Partial Public Class Frm_Affairs_Remind_Mgr

    Private Property RSdata As Object
        Get
            Return Rs
        End Get
        Set(ByVal value As Object)
            Rs = value
        End Set
    End Property

    Private ReadOnly Property DataGridSetting As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    Private ReadOnly Property UserPower As clsUserInfo
        Get
            Return UserInfo
        End Get
    End Property

    Private ReadOnly Property DataInfo As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

End Class

Class FormFunction
    Public Shared Sub ShowChildForm(ByVal frm As Object)
        Public_Main.ShowChildForm(frm)
    End Sub

    ' 刷新提醒：到期的事务提醒窗
    Public Shared Sub RefreshRemindInfo()
        SystemRoutines.AppRoutines.ShowAffairsRemindWarning()
    End Sub

    Public Shared Sub FontZoomIn(ByVal rtb As RichTextBox)
        Font_Magnify(rtb)
    End Sub

    Public Shared Sub FontZoomOut(ByVal rtb As RichTextBox)
        Font_Shrink(rtb)
    End Sub

    Public Shared Sub FontZoomRestore(ByVal rtb As RichTextBox)
        Font_Recover(rtb)
    End Sub
End Class
