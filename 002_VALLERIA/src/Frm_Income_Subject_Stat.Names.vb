''' <summary>
''' The shared objects and helpers under the names this window's code uses.
''' </summary>
Partial Public Class Frm_Income_Subject_Stat

    ' Set when closing this window is to free what the windows hold.
    Private is_subsys As Boolean

    Private Sub CloseApplication()
        FormManagement.FormRoutines.ReleaseMemoryOnFormClose(Me)
    End Sub

    Private Sub setting_report_condition(ByVal frm As Form)
        Set_Form_Style(frm)
    End Sub

    Private Sub initcbxData(ByVal ctrl As Object, ByVal SqlName As Object, ByVal h As Boolean, ByVal m As Boolean, ByVal n As String, ByVal o As Boolean)
        SystemRoutines.AppRoutines.FillComboFromSql(ctrl, SqlName, h, m, n, o)
    End Sub

    Private Function getcbxValue(ByVal ctrl As Object) As String
        Return GetComboValue(ctrl)
    End Function

    Private Function MakeCondition(ByVal FieldText As Object, ByVal Value As Object) As String
        Return BuildCondition(FieldText, Value)
    End Function

End Class

''' <summary>
''' The database link, shared recordset, log and grid settings as Frm_Income_Subject_Stat names them.
''' </summary>
Public Class DB_Access

    Public Shared ReadOnly Property db_conn As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    Public Shared Property rs_data As Object
        Get
            Return Rs
        End Get
        Set(ByVal value As Object)
            Rs = value
        End Set
    End Property

    Public Shared ReadOnly Property moix_log As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    Public Shared ReadOnly Property grid_setting As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

End Class

''' <summary>
''' The text size of a RichTextBox and the dialog opener, as Frm_Income_Subject_Stat names them.
''' </summary>
Public Class Font_Change

    Public Shared Sub Font_Magnify(ByVal rtb As RichTextBox)
        Module_Controler.Font_Magnify(rtb)
    End Sub

    Public Shared Sub Font_Shrink(ByVal rtb As RichTextBox)
        Module_Controler.Font_Shrink(rtb)
    End Sub

    Public Shared Sub Font_Recovery(ByVal rtb As RichTextBox)
        Module_Controler.Font_Recover(rtb)
    End Sub

    Public Shared Sub Show_Form_Dialog(ByVal frm As Form)
        ShowForm(frm)
    End Sub

End Class
