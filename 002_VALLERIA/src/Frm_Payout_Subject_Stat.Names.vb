''' <summary>
''' The shared objects and helpers under the names this window's code uses.
''' </summary>
Partial Public Class Frm_Payout_Subject_Stat

    ''' <summary>
    ''' Reads the shared DataGridViewSetting on each access instead of keeping an instance of its
    ''' own.
    ''' </summary>
    Private ReadOnly Property clsDataView As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    ' Set when closing this window is to free what the windows hold.
    Private CloseCleanup As Boolean

    ''' <summary>
    ''' Hands the whole window to the shared release routine.
    ''' </summary>
    Private Sub Cleanup()
        FormManagement.FormRoutines.ReleaseMemoryOnFormClose(Me)
    End Sub

    ''' <summary>
    ''' Passes all six arguments unchanged and in the same order to FillComboFromSql, so h, m, n and
    ''' o keep that routine's meaning.
    ''' </summary>
    Private Sub MYclsBindingSource(ByVal ctrl As Object, ByVal SqlName As Object, ByVal h As Boolean, ByVal m As Boolean, ByVal n As String, ByVal o As Boolean)
        SystemRoutines.AppRoutines.FillComboFromSql(ctrl, SqlName, h, m, n, o)
    End Sub

    Private Function FormatSqlDate(ByVal Value As Object, ByVal FormatText As String) As String
        Return FormatDate(Value, FormatText)
    End Function

    ''' <summary>
    ''' Keeps the order of field text and then value when calling BuildCondition.
    ''' </summary>
    Private Function BuildWhereItem(ByVal FieldText As Object, ByVal Value As Object) As String
        Return BuildCondition(FieldText, Value)
    End Function

    ''' <summary>
    ''' These three font helpers pass the same RichTextBox straight to the shared font routines.
    ''' </summary>
    Private Sub Magnify_Font(ByVal rtb As RichTextBox)
        Font_Magnify(rtb)
    End Sub

    Private Sub Shrink_Font(ByVal rtb As RichTextBox)
        Font_Shrink(rtb)
    End Sub

    Private Sub Recovery_Font(ByVal rtb As RichTextBox)
        Font_Recover(rtb)
    End Sub

    Private Sub Show_Sub_Form(ByVal frm As Form)
        ShowForm(frm)
    End Sub

End Class
