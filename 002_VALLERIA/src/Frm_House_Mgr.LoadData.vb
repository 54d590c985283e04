#Region "Imports"
Partial Public Class Frm_House_Mgr
    Inherits Form

#Region "Áî®Êà∑Ëá™ÂÆö‰πâÊñπÊ≥ï"

    ''' <summary>
    ''' Builds the filter from the search controls and appends it to the stored "HouseQuery" select.
    ''' It runs the query, copies every field of every record into the grid cell by cell, then
    ''' closes the recordset and disconnects. Formatting and freezing run after that, and the first
    ''' row is selected last.
    ''' </summary>
    Public Sub GetDataFromDb()
        Try
            Dim strSql As String, strWhere As String
            Dim vValue As Object
            Dim i As Integer, j As Integer, k As Integer
            strWhere = BuildQuery()
            strSql = GetSelectSql("HouseQuery")
            strSql = strSql & strWhere
            CurData = DbConn.QueryExt(strSql)
            ' The rows are copied in this sort order, so the grid lists houses by House_Id.
            CurData.Sort = "House_Id"
            With dgv_List
                .RowCount = CurData.RecordCount
                .ColumnCount = CurData.Fields.Count
                For i = 0 To .ColumnCount - 1
                    .Columns(i).HeaderCell.Value = CurData.Fields(i).Name
                Next
                ' Fields are read from the current record, and MoveNext runs once per grid row, so
                ' row j gets record j.
                For j = 0 To .RowCount - 1
                    For k = 0 To .ColumnCount - 1
                        vValue = CurData.Fields(k).Value
                        ' Empty database values are shown as empty strings instead of being
                        ' written to the cell as they are.
                        If IsEmptyValue(vValue) Then
                            vValue = ""
                        End If
                        .Rows(j).Cells(k).Value = vValue
                    Next
                    CurData.MoveNext()
                Next
            End With
            CurData.Close()
            CurData = Nothing
            DbConn.DbDisconnect()
            ' Formatting is applied by column index, so the query's column order must keep columns
            ' 2, 3 and 14 to 18 in these positions.
            With DgvSetting
                .DataGridViewFormatSetting(dgv_List, "House", False, -1, "")
                .DataGridViewColFormat(dgv_List, "", 14, -1)
                .DataGridViewColFormat(dgv_List, "", 15, -1)
                .DataGridViewColFormat(dgv_List, "", 16, -1)
                .DataGridViewColFormat(dgv_List, "", 17, -1)
                .Set_Number_Right_Display(dgv_List, 14, 17)
                .Set_Data_YesOrNo_Display(dgv_List, 18, 18)
                .DataGridViewColFormat(dgv_List, "", 2, 3)
            End With
            If IsEmptyValue(strWhere) Then
                strSql = strSql & ""
            Else
                strSql = strSql & ""
            End If
            strSql = strSql & ""
            BindGridSql(dgv_List, strSql, False)
            With dgv_List
                ' Freezing column 3 keeps columns 0 to 3 in place during horizontal scrolling.
                ' This line and the column 8 lines need at least nine columns, or they throw into
                ' the catch.
                .Columns(3).Frozen = True
                .Columns(8).HeaderText = ""
                .Columns(8).Width = 90
            End With
            ' Selects the first row and sets the navigation buttons for it.
            RefreshStatus()
        Catch ex As Exception
            ' Cleanup runs only if the failure happened while the recordset was still held. After
            ' CurData is set to Nothing, a failure in formatting skips this block.
            If CurData IsNot Nothing Then
                CurData.Close()
                CurData = Nothing
                DbConn.DbDisconnect()
            End If
            MsgBox("Ê∑ªÂä†‰∏öÂä°ÂèóÁêÜÊÄªÊï∞ÊçÆÈõÜÂ§±Ë¥•ÔºÅ" & ex.Message, MsgBoxStyle.Exclamation, "Á≥ªÁªüÊèêÁ§∫")
        End Try
    End Sub


    ''' <summary>
    ''' Returns "" when no search input is filled, otherwise " where " followed by the conditions.
    ''' </summary>
    Private Function BuildQuery() As String

        Dim strWhere As Object
        Dim vAddr As Object, strCode As Object, vZone As Object, vSection As Object, vStruct As Object
        Dim strIsOnly As Object, vUse As Object, vBelong As Object, vNature As Object
        Dim blnIsOnly As Boolean

        vAddr = GetControlValue(txtHouseAddress)
        strCode = txtHouseName.Text
        vZone = GetControlValue(cbo_Zone)
        vSection = GetControlValue(cbo_Section)
        vStruct = GetControlValue(cbo_House_Struct)
        strIsOnly = txtIsEnabled.Text
        vUse = GetControlValue(txtHouseType)
        vBelong = GetControlValue(txtHouseOwer)
        vNature = GetControlValue(cbo_Use_Nature)
        strWhere = ""

        If Not IsEmptyValue(vAddr) Then
            strWhere = strWhere & (BuildCondition("House_Address=", vAddr) & " and ")
        End If
        If Not IsEmptyValue(strCode) Then
            ' Single quotes in the name are doubled, so ab'c becomes ab''c, and the value is
            ' matched anywhere in House_Name.
            strWhere = strWhere & ("House_Name like '%" & Replace(CStr(strCode), "'", "''") & "%' and ")
        End If
        If Not IsEmptyValue(vZone) Then
            strWhere = strWhere & (BuildCondition("", vZone) & "")
        End If
        If Not IsEmptyValue(vSection) Then
            strWhere = strWhere & (BuildCondition("", vSection) & "")
        End If
        If Not IsEmptyValue(vStruct) Then
            strWhere = strWhere & (BuildCondition("", vStruct) & "")
        End If
        If Not IsEmptyValue(strIsOnly) Then
            If strIsOnly = "可用" Then
                blnIsOnly = True
            Else
                blnIsOnly = False
            End If
            ' Concatenating a Boolean gives "True" or "False". Only the text "可用" gives True, and
            ' any other non-empty text gives False.
            strWhere = strWhere & ("Enable_Flag=" & blnIsOnly & " and ")
        End If
        If Not IsEmptyValue(vUse) Then
            strWhere = strWhere & (BuildCondition("House_Type=", vUse) & " and ")
        End If
        If Not IsEmptyValue(vBelong) Then
            strWhere = strWhere & (BuildCondition("Member_Name=", vBelong) & " and ")
        End If
        If Not IsEmptyValue(vNature) Then
            strWhere = strWhere & (BuildCondition("", vNature) & "")
        End If
        If Not IsEmptyValue(strWhere) Then
            ' Drops the last five characters, the length of " and ". For example, with only an
            ' address filled, "<cond> and " becomes "<cond>".
            strWhere = Strings.Left(strWhere, Len(strWhere) - 5)
            strWhere = " where " & strWhere
        End If
        BuildQuery = strWhere

    End Function


    ''' <summary>
    ''' Clears the same search inputs that BuildQuery reads, so the next query is built from empty
    ''' controls.
    ''' </summary>
    Private Sub dealEqualZero()
        With Me
            .txtIsEnabled.Text = ""
            .txtHouseType.Text = ""
            .txtHouseAddress.Text = ""
            .cbo_Zone.Text = ""
            .cbo_Section.Text = ""
            .txtHouseName.Text = ""
            .cbo_House_Struct.Text = ""
            .txtHouseOwer.Text = ""
            .cbo_Use_Nature.Text = ""
        End With
    End Sub



#End Region

End Class
#End Region
