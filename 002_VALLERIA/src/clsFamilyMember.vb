''' <summary>
''' Reads the Family_Member table and its related tables for a single family member. It can produce
''' the next numeric member ID, look up a name from an ID or an ID from a name, check whether other
''' tables hold rows tied to a member, and read the member's IsEnabled flag. The lookups send their
''' query through the inherited QueryExt into the shared obj_Recordset field and read at most the
''' first row. They then close and clear the recordset and call DbDisconnect before returning. The
''' related-table check instead hands each lookup to Query_Record_In_Table.
''' </summary>
Public Class clsFamilyMember
    Inherits clsDatabaseLink

    ''' <summary>
    ''' 返回自动增加后的新家庭成员ID
    ''' </summary>
    Function Get_New_Id() As String
        Dim sNewId As String
        Dim i_temp As Integer
        Dim sql As String
        Dim tmprst As Boolean

        sql = "Select Member_Id from Family_Member"
        ' Sorting in descending order puts the largest existing ID in the first row, so only that
        ' row is read.
        sql &= " Order By Member_Id Desc"

        obj_Recordset = QueryExt(sql)

        tmprst = obj_Recordset.EOF

        If tmprst Then
            i_temp = 1
        Else
            ' Example: if the top row holds 41, the new ID is 42; an empty table gets 1 from the
            ' branch above.
            i_temp = obj_Recordset.Fields(0).Value + 1
        End If

        ' Concatenating with an empty string turns the number into text, matching the String
        ' return type.
        sNewId = "" & CStr(i_temp)

        obj_Recordset.Close()
        obj_Recordset = Nothing

        DbDisconnect()

        Return sNewId

    End Function

    ''' <summary>
    ''' 通过FamilyMember名称搜寻出该家庭成员的ID, 若查无此家庭成员ID则回传Empty
    ''' </summary>
    Function Get_Member_Id(ByVal Member_Name As Object)
        Dim sql_cmd As String
        Dim RecordIn As Boolean
        Dim FamilyMemberId As Object

        FamilyMemberId = ""

        ' A Nothing name returns the empty string without querying, the same value a name with no
        ' match gets.
        RecordIn = IsNothing(Member_Name)
        If RecordIn = True Then
            Return FamilyMemberId
        End If

        ' Doubling each single quote keeps a name such as O'Neil inside the SQL string literal.
        sql_cmd = "SELECT Member_Id FROM Family_Member WHERE Member_Name='" & Replace(Member_Name & "", "'", "''") & "'"

        obj_Recordset = QueryExt(sql_cmd)

        ' Only the first matching row is read, so a duplicate name yields whichever ID the
        ' database returns first.
        RecordIn = Not obj_Recordset.EOF And Not obj_Recordset.BOF

        If RecordIn = True Then
            FamilyMemberId = obj_Recordset.Fields("Member_Id").Value
        End If

        obj_Recordset.Close()
        obj_Recordset = Nothing

        DbDisconnect()

        Return FamilyMemberId

    End Function

    ''' <summary>
    ''' 通过Family_Member资料库中的Member_Id搜寻家庭成员名称
    ''' </summary>
    ''' <param name="Member_Id"></param>
    Function Get_Member_Name(ByVal Member_Id As Object)
        Dim sql_cmd As String
        Dim RecordIn As Boolean
        Dim FamilyMemberName

        FamilyMemberName = ""

        RecordIn = IsNothing(Member_Id)
        If RecordIn = True Then
            Return FamilyMemberName
        End If

        ' The ID is compared as a quoted text literal, with quotes doubled as in Get_Member_Id.
        sql_cmd = "SELECT Member_Name FROM Family_Member WHERE Member_Id='" & Replace(Member_Id & "", "'", "''") & "'"

        obj_Recordset = QueryExt(sql_cmd)

        RecordIn = Not obj_Recordset.EOF And Not obj_Recordset.BOF

        If RecordIn = True Then
            FamilyMemberName = obj_Recordset.Fields("Member_Name").Value
        End If

        obj_Recordset.Close()
        obj_Recordset = Nothing

        DbDisconnect()

        Return FamilyMemberName

    End Function

    ''' <summary>
    ''' 每个家庭成员所绑在基本信息资料库其他相关资料表中的记录，若资料已存在相关资料表中则回传True
    ''' </summary>
    Function Have_Data_In_Relate_Table(ByVal id) As Boolean
        Dim r1, r2, r3, r4, r5, r6, r7, r8 As Boolean
        Dim RecordIn As Boolean

        Have_Data_In_Relate_Table = False

        RecordIn = IsNothing(id)
        If RecordIn = True Then
            Exit Function
        End If

        ' All eight lookups run even after an earlier one has found a row; only their combined
        ' result is used.
        r1 = Query_Record_In_Table("Main_Id", "Relative_Info", "employer_id", id)
        r2 = Query_Record_In_Table("main_id", "Family_Info", "father_no", id)
        r3 = Query_Record_In_Table("main_id", "Family_Info", "mother_no", id)
        r4 = Query_Record_In_Table("main_id", "Family_Info", "spouse_no", id)
        r5 = Query_Record_In_Table("Main_Id", "Customer_Order", "relative_no", id)
        r6 = Query_Record_In_Table("Member_Id", "Family_Main_Id", "Member_Id", id)
        r7 = Query_Record_In_Table("Main_Id", "Relative_Info", "family_member_id", id)
        r8 = Query_Record_In_Table("Member_Id", "Order_Main_Id", "Member_Id", id)

        RecordIn = r1 Or r2 Or r3 Or r4 Or r5 Or r6 Or r7 Or r8 '滙總

        If RecordIn = True Then
            ' The warning dialog appears whenever the result is True, so every caller that gets
            ' True also shows it.
            MsgBox("DO NOT FORGET THE OTHER TABLE", MsgBoxStyle.Exclamation, "")
            Have_Data_In_Relate_Table = True
        End If

    End Function

    ''' <summary>
    ''' 检查家庭成员资料是否已停用
    ''' </summary>
    Function isFamilyMemberEnabled(ByVal tmpComboBox As System.Windows.Forms.ComboBox, ByVal Member_Name As String, ByVal strMsg As String) As Boolean
        Dim sql_cmd As String
        Dim RecordIn As Boolean
        Dim rstEnabled As Boolean
        Dim SearchField As System.Windows.Forms.ComboBox
        ' Defaults to True, so a Nothing name, an unknown name or an exception all report the
        ' member as enabled.
        isFamilyMemberEnabled = True
        Try
            rstEnabled = True
            RecordIn = IsNothing(Member_Name)

            If RecordIn = True Then
                Exit Function
            End If

            sql_cmd = "SELECT IsEnabled FROM Family_Member WHERE Member_Name='" & Replace(Member_Name, "'", "''") & "'"

            obj_Recordset = QueryExt(sql_cmd)

            RecordIn = Not obj_Recordset.EOF And Not obj_Recordset.BOF

            If RecordIn = True Then
                ' The stored IsEnabled value is taken as a Boolean; if no row matched, rstEnabled
                ' keeps its True default.
                rstEnabled = obj_Recordset.Fields("IsEnabled").Value
            End If

            obj_Recordset.Close()
            obj_Recordset = Nothing

            DbDisconnect()

            RecordIn = Not rstEnabled

            If RecordIn = True Then
                MsgBox("您所建立的" + strMsg + "已停用, 请重新建立该" + strMsg + "之资料!", MsgBoxStyle.Exclamation, "警告!!!进行中止!!!")
                SearchField = tmpComboBox
                ' Focusing the given ComboBox and opening its drop-down lets the user pick another
                ' member straight away.
                SearchField.Focus()
                SearchField.DroppedDown = True
                SearchField = Nothing
                isFamilyMemberEnabled = False
            End If

        Catch ex As Exception
            ' An error raised before the disabled branch leaves the result True, so the caller
            ' carries on.
            MsgBox("错误请联系您的工程师: " + ex.Message, MsgBoxStyle.Exclamation, "Warning!!!")

        End Try

    End Function

End Class
