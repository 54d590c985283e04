''' <summary>
''' The shared objects and helpers under the names this window's code uses.
''' </summary>
Partial Public Class Frm_Payout_UseType_Stat

    Private ReadOnly Property g_clsDataGridViewSetting As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    Private ReadOnly Property g_clsDB As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    Private Property g_rsQuery As Object
        Get
            Return Rs
        End Get
        Set(ByVal value As Object)
            Rs = value
        End Set
    End Property

    Private ReadOnly Property g_clsTS_Operate_Log As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    ' Set when closing this window is to free what the windows hold.
    Private g_iTS_Way As Integer

    Private Sub Close_Printer()
        FormManagement.FormRoutines.ReleaseMemoryOnFormClose(Me)
    End Sub

    Private Function Format_Date_String(ByVal Value As Object, ByVal FormatText As String) As String
        Return FormatDate(Value, FormatText)
    End Function

    Private Sub RichText_Magnify(ByVal rtb As RichTextBox)
        Font_Magnify(rtb)
    End Sub

    Private Sub RichText_Shrink(ByVal rtb As RichTextBox)
        Font_Shrink(rtb)
    End Sub

    Private Sub RichText_Recovery(ByVal rtb As RichTextBox)
        Font_Recover(rtb)
    End Sub

    Private Sub Show_Form_Dialog(ByVal frm As Form)
        ShowForm(frm)
    End Sub

    ' The subject picker; the caption is the caller's.
    Private Sub Select_Subject(ByVal frm As Form, ByVal IdControl As Control, ByVal NameControl As Control, ByVal Caption As String)
        AppModules.AppFunctions.ShowSubjectTree(frm, IdControl, NameControl)
    End Sub

End Class
