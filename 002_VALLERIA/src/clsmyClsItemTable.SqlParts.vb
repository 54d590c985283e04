''' <summary>
''' The SQL pieces, fields and texts clsmyClsItemTable builds its statements from. The subjects
''' (收支科目) are the rows of M_Sys_Item. An id is its type ("SR" income, "ZC" payout), "_" and two
''' digits per level: SR_03 is a first-level subject and SR_0301 a subject under it.
''' </summary>
Partial Public Class clsmyClsItemTable

    ' Delete_Under: the subject and those below it; the budgets kept on it are switched off.
    Private Const DelDictSql As String = "delete from M_Sys_Item where Item_Id like '"
    Private Const UpateDictEnableFlagSql As String = "update M_Budget_Info set Enable_Flag = False where Item_Id = '"
    Private Const DeleteDictPHSLSql As String = "delete from M_Sys_Item where Parent_Item_Id like '"

    ' Update_EnableFlag_Under: the subject and those below it.
    Private Const UpdateDictEnableFlagSqlPart As String = "update M_Sys_Item set Enable_Flag = "
    Private Const UpdateDictEnableFlagPHSLSqlPart As String = " where Item_Id like '"
    Private Const QuoteMark As String = "%'"

    ' Get_New_Id: the highest two-digit number under the parent, at the position after its id.
    Private Const NewIdSqlPart1 As String = "select max(cast(substr(Item_Id, "
    Private Const NewIdSqlPart2 As String = " + 1, 2) as integer))"
    Private Const NewIdSqlPart3 As String = " from M_Sys_Item where Parent_Item_Id = '"
    Private Const NewIdSqlPart4 As String = "' and length(Item_Id) = "
    Private Const NewIdSqlPart5 As String = " + 2 having count(*) > 0"
    Private Const NewIdFormat As String = "00"
    Private Const NewIdTypePrefix As String = "_"

    ' Get_Sort_Height_Max_No.
    Private Const MaxNoSqlPart1 As String = "select max(Sort_Height) as Max_No from M_Sys_Item where Parent_Item_Id = '"
    Private Const MaxNoSqlPart2 As String = "' having count(*) > 0"
    Private Const MaxNoField As String = "Max_No"

    ' Check_Record_Is_Overlap: the same name under the same parent.
    Private Const OverlapSqlPart1 As String = "select * from M_Sys_Item where Item_Name = '"
    Private Const OverlapSqlPart2 As String = "' and Parent_Item_Id = '"
    Private Const OverlapSqlPart3 As String = "'"

    ' Get_Item_Name and Get_Item_Type_Name: a type is a first-level row of the same table.
    Private Const ItemNameSqlPart1 As String = "select Item_Name from M_Sys_Item where Item_Id = '"
    Private Const ItemNameSqlPart2 As String = "'"
    Private Const ItemNameField As String = "Item_Name"
    Private Const ItemTypeNameSqlPart1 As String = "select Item_Name from M_Sys_Item where Item_Id = '"
    Private Const ItemTypeNameSqlPart2 As String = "'"
    Private Const ItemTypeNameField As String = "Item_Name"

    ' Is_Over_Max_Value: the limit is the seventh stored field.
    Private Const MaxValueTable As String = "M_Sys_Item"
    Private Const MaxValueKeyField As String = "Item_Id"
    Private Const MaxValueInfoTable As String = "M_Sys_Item"
    Private Const MaxValueInfoField As String = "Item_Id"
    Private Const MaxValueInfoKeyField As String = "Item_Id|Item_Name|Parent_Item_Id|Item_Remark|Item_Type_Id|Sort_Height|Max_Value"
    Private Const MaxValueSeparator As String = "|"

    ' Have_Data_In_Relate_Table: payouts and incomes booked on the subject; the fixed subjects.
    Private Const RelateSqlPart1 As String = "select Item_Id from M_Payout where Item_Id = '"
    Private Const RelateSqlPart2 As String = "'"
    Private Const MeetingSqlPart1 As String = "select Item_Id from M_Income where Item_Id = '"
    Private Const MeetingSqlPart2 As String = "'"
    Private Const RelatedTableList As String = SharedState.GlobalDefinitions.FixedItemIds
    Private Const RelatedTableSeparator As String = "|"

    Private Const msgDictInRelatedTable As String = ""
    Private Const msgTitle As String = ""

    ' The log: the subject window's module name and what was done.
    Private Const LogUserKey As String = "Frm_Subject"
    Private Const DeleteItem As String = "删除科目"
    Private Const EditItem As String = "修改科目"

    Private ReadOnly Property SysPrivateLog As clsSystemLogRecord
        Get
            Return SharedState.GlobalDefinitions.SystemLogRecord
        End Get
    End Property

    Private Function GetSysValue(ByVal Win_Name As String) As Object
        Return SysPrivateLog.Get_module_name(Win_Name)
    End Function

End Class
