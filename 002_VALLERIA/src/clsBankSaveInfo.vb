' Looks up and generates identifiers for bank deposit records. Each database method builds SQL
' from the Pub_Bank_Save table and column names and runs it through QueryExt into the shared rsP
' recordset. It reads at most the first row, then closes rsP and calls DbDisconnect. Single quotes
' in key values are doubled before they go into the SQL. Two helpers with no database access
' convert between deposit-term labels and month counts, and Get_Bank_Card_No_Disp narrows a named
' query from gobj_Database with a recordset filter.
Partial Class clsBankSaveInfo
    Inherits clsDatabaseLink

    Function Get_New_Id() As String
        Dim strSQL As String
        Dim i As Integer
        strSQL = Me.Get_New_Id_Sql
        ' Only the from clause is added to the prefix returned by Get_New_Id_Sql, so the new id
        ' depends on whatever that query puts in its first column.
        strSQL = strSQL & "from " & Pub_Bank_Save.Table_Name
        rsP = QueryExt(strSQL)
        If rsP.EOF = False Then
            ' The first column plus one is appended to the table name; for example, a value of 41
            ' gives the table name followed by 42. An empty result starts the numbering at 1.
            i = rsP.Fields(0).Value + 1
        Else
            i = 1
        End If

        Get_New_Id = Pub_Bank_Save.Table_Name & i
        rsP.Close()
        rsP = Nothing
        DbDisconnect()
    End Function

    Function Get_Account_Id(ByVal Account_No)
        Dim strSQL
        Get_Account_Id = ""
        If Is_Empty_Value(Account_No) Then Exit Function
        strSQL = "select " & Pub_Bank_Save.Table_Column_Account_Id & " from " & Pub_Bank_Save.Table_Name & _
                                " where " & Pub_Bank_Save.Table_Column_Account_No & "='" & Replace(CStr(Account_No), "'", "''") & "'"
        rsP = QueryExt(strSQL)
        ' The loop runs at most once because Exit Do keeps the first matching row. With no match,
        ' the empty string assigned earlier is returned.
        Do While rsP.EOF = False And rsP.BOF = False
            Get_Account_Id = rsP.Fields(Pub_Bank_Save.Table_Column_Account_Id).Value
            Exit Do
        Loop
        rsP.Close()
        rsP = Nothing
        DbDisconnect()
    End Function

    Function Get_Account_No(ByVal Account_Id)
        Dim strSQL
        Get_Account_No = ""
        If Is_Empty_Value(Account_Id) Then Exit Function
        strSQL = "select " & Pub_Bank_Save.Table_Column_Account_No & " from " & Pub_Bank_Save.Table_Name & _
                                " where " & Pub_Bank_Save.Table_Column_Account_Id & "='" & Replace(CStr(Account_Id), "'", "''") & "'"
        rsP = QueryExt(strSQL)
        ' Same single-row pattern as Get_Account_Id, in the opposite direction, from account id to
        ' account number.
        Do While rsP.EOF = False And rsP.BOF = False
            Get_Account_No = rsP.Fields(Pub_Bank_Save.Table_Column_Account_No).Value
            Exit Do
        Loop
        rsP.Close()
        rsP = Nothing
        DbDisconnect()
    End Function

    Function Get_New_Account_Serial(ByVal Card_Id) As String
        Dim strSQL As String
        Dim New_Na_Aotu_Id

        strSQL = "select max(" & Pub_Bank_Save.Table_Column_Account_Serial & ") from " & Pub_Bank_Save.Table_Name & _
                                " where " & Pub_Bank_Save.Table_Column_Card_ID & "='" & Replace(CStr(Card_Id), "'", "''") & "'"
        rsP = QueryExt(strSQL)

        If rsP.EOF = False Then
            New_Na_Aotu_Id = rsP.Fields(0).Value
            ' A max() over no matching rows still returns one row, holding an empty value, so this
            ' check rather than EOF handles a card with no accounts yet; both paths start at 1.
            If Is_Empty_Value(New_Na_Aotu_Id) Then
                New_Na_Aotu_Id = 1
            Else
                New_Na_Aotu_Id = CInt(New_Na_Aotu_Id) + 1
            End If
        Else
            New_Na_Aotu_Id = 1
        End If

        ' Pads the number to ten digits; for example, a stored maximum of 7 becomes 8 and then
        ' "0000000008".
        New_Na_Aotu_Id = Format(New_Na_Aotu_Id, "0000000000")
        Get_New_Account_Serial = CStr(New_Na_Aotu_Id)

        rsP.Close()
        rsP = Nothing
        DbDisconnect()
    End Function

    Function Get_Bank_Save_Period(ByVal strTmp) As Object
        Dim strPeriod As String
        Dim strTmp1

        strPeriod = ""
        Get_Bank_Save_Period = ""
        strTmp1 = strTmp
        If Is_Empty_Value(strTmp1) Then Exit Function
        ' Matches the exact label text and yields its month count: 3, 6, 12, 24, 36 or 60.
        ' strPeriod is a String, so the count comes back as text such as "12". An unrecognised
        ' label leaves it empty.
        Select Case strTmp1
            Case "3个月存期"
                strPeriod = 3
            Case "半年存期"
                strPeriod = 6
            Case "1年存期"
                strPeriod = 12
            Case "2年存期"
                strPeriod = 24
            Case "3年存期"
                strPeriod = 36
            Case "5年存期"
                strPeriod = 60
        End Select
        Get_Bank_Save_Period = strPeriod

    End Function

    Function Get_Bank_Save_Period_Name(ByVal strTmp) As Object
        Dim strPeriodName As String
        Dim strTmp1

        strPeriodName = ""
        Get_Bank_Save_Period_Name = ""
        strTmp1 = strTmp
        If Is_Empty_Value(strTmp1) Then Exit Function
        ' Reverse of Get_Bank_Save_Period; for example, 12 returns the one-year label. Any value
        ' outside the six counts returns the empty string.
        Select Case strTmp1
            Case 3
                strPeriodName = "3个月存期"
            Case 6
                strPeriodName = "半年存期"
            Case 12
                strPeriodName = "1年存期"
            Case 24
                strPeriodName = "2年存期"
            Case 36
                strPeriodName = "3年存期"
            Case 60
                strPeriodName = "5年存期"
        End Select

        Get_Bank_Save_Period_Name = strPeriodName

    End Function

    Function Get_Card_Id(ByVal Account_Id)
        Dim strSQL As String
        Get_Card_Id = ""
        If Is_Empty_Value(Account_Id) Then Exit Function
        strSQL = "select " & Pub_Bank_Card.Table_Column_Card_Id & " from " & Pub_Bank_Save.Table_Name & _
                                " where " & Pub_Bank_Save.Table_Column_Account_Id & "='" & Replace(CStr(Account_Id), "'", "''") & "'"
        rsP = QueryExt(strSQL)
        ' Returns the first row's card id column, or the empty string when no deposit row has that
        ' account id.
        Do While rsP.EOF = False And rsP.BOF = False
            Get_Card_Id = rsP.Fields(Pub_Bank_Card.Table_Column_Card_Id).Value
            Exit Do
        Loop
        rsP.Close()
        rsP = Nothing
        DbDisconnect()
    End Function

    Function Get_Bank_Card_No_Disp(ByVal sqlName, ByVal CardId)
        Dim Get_Bank_Card_No As String
        Dim strSQL As String
        Get_Bank_Card_No = ""
        Get_Bank_Card_No_Disp = ""
        strSQL = Get_Sql_By_Name(CStr(sqlName))
        rsP = gobj_Database.QueryExt(strSQL)
        ' The filter narrows the full result of the named query to one card id. Fields(0) of the
        ' first remaining row is returned, or the empty string if nothing matches.
        rsP.Filter = Pub_Bank_Card.Table_Column_Card_Id & "=" & CardId
        If rsP.EOF = False Then
            Get_Bank_Card_No_Disp = rsP.Fields(0).Value
        End If
        rsP.Close()
        rsP = Nothing
        DbDisconnect()
    End Function

End Class
