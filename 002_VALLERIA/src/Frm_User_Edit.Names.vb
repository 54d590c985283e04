''' <summary>
''' The helpers Frm_User_Edit.vb reaches as UIHelper.
''' </summary>
Partial Public Class Frm_User_Edit

    Private Class UIHelper
        Public Shared Function isStringEmpty(ByVal Value As Object) As Boolean
            Return IsEmptyValue(Value)
        End Function

        ' The list of a combo box from the SQL kept under Sql_Name (M_Sql_Table) and a condition.
        Public Shared Sub InitComboBoxItems(ByVal ctrl As Object, ByVal Sql_Name As String, ByVal Where_Str As String)
            BindComboItems(ctrl, Sql_Name, False, False, Where_Str, True)
        End Sub

        Public Shared Function GetControlValue(ByVal ctrl As Object) As Object
            Return Public_Main.GetControlValue(ctrl)
        End Function

        Public Shared Function DateToString(ByVal Value As Object) As String
            Return Format_Date_Time(Value)
        End Function
    End Class

End Class
