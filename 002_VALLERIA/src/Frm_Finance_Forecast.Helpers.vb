''' <summary>
''' The names the pieces of Frm_Finance_Forecast use for its controls, objects and helpers; each
''' reads the control the designer lays out, or hands on to the program's own.
''' </summary>
Partial Public Class Frm_Finance_Forecast

#Region "The pieces' names of the controls"
    Private ReadOnly Property DataGridView1() As DataGridView
        Get
            Return dgvData
        End Get
    End Property

    Private ReadOnly Property 一级表格() As DataGridView
        Get
            Return dgvData
        End Get
    End Property

    Private ReadOnly Property REPrint() As RichTextBox
        Get
            Return TextBox_Log
        End Get
    End Property

    ' The period compared: month (RadioButton1), quarter (RadioButton2) or year (RadioButton3).
    Private ReadOnly Property rbDay() As RadioButton
        Get
            Return RadioButton1
        End Get
    End Property

    Private ReadOnly Property RadioButton_Quarter() As RadioButton
        Get
            Return RadioButton2
        End Get
    End Property

    Private ReadOnly Property RadioButton_Year() As RadioButton
        Get
            Return RadioButton3
        End Get
    End Property

    ' The folder the export writes to.
    Private ReadOnly Property RE_Output() As FolderBrowserDialog
        Get
            Return FolderBrowserDialog1
        End Get
    End Property
#End Region

#Region "Objects and helpers"
    Private ReadOnly Property Frm_Module() As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    Private ReadOnly Property TextContent() As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    Private ReadOnly Property DgvSetting() As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    ' Subject names, from the subject table (clsTree's lookup reads hidden SQL).
    Private ReadOnly Property Subject() As SubjectNames
        Get
            Return New SubjectNames()
        End Get
    End Property

    Private NotInheritable Class SubjectNames
        Public Function GetSubjectViewText_S(ByVal Item_Id As Object) As String
            Return ItemTable.Get_Item_Name(CStr(Item_Id & ""))
        End Function
    End Class

    ' The statement goes to the database as it is written.
    Private Function Sql_Convert(ByVal SqlText As Object) As String
        Return CStr(SqlText)
    End Function

    ' Whether closing the form also ends its task (never set on this form).
    Private G_boo_ShowTask As Boolean

    Private Sub 退出窗体()
        Dispose_Form_Controls(Me)
    End Sub

    Private Sub 加载窗体样式()
        Set_Form_Style(Me)
    End Sub

    Private Function 加载并返回分栏() As SplitContainer
        Return SplitContainer1
    End Function

    ''' <summary>
    ''' The export (through the progress window) and the text view's tools.
    ''' </summary>
    Private NotInheritable Class Y_rtePrint
        Public Shared Sub Print_Preview(ByVal frm As Form)
            ShowForm(frm)
        End Sub

        Public Shared Sub Edit_SearchFromInternet(ByVal rtb As RichTextBox)
            rtb.Copy()
        End Sub

        Public Shared Sub Edit_EditApp(ByVal rtb As RichTextBox)
            rtb.Copy()
        End Sub

        Public Shared Sub Edit_Translation(ByVal rtb As RichTextBox)
            rtb.Copy()
        End Sub
    End Class
#End Region

End Class
