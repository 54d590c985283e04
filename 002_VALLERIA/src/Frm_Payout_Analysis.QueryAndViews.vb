' Holds the payout analysis form's query and view helpers. Get_QueryString turns the filter
' controls into a SQL where clause. Get_Log_Compare_Result_1 turns the output grid's return info
' into a comparison line. The output area switches between the DTgv_Output grid and the Txt_output
' text box, which is refilled from the grid on each switch. Load and close log the module through
' moduleListener, and the context menu items copy, print or switch that output.
Imports ADODB
Imports System.Windows.Forms.DataVisualization.Charting
Imports rtbPrint.rtbPrint

Partial Public Class Frm_Payout_Analysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects DTView's return info to be a comma-separated pair "first,second". Because the head,
    ''' split, mid, rate and tail strings are all empty, the result is the first value run straight
    ''' into the second and the rate, each formatted to 4 places. For example, "200,50" gives a rate
    ''' of 50 / 200 = 0.25.
    ''' </summary>
    Private Function Get_Log_Compare_Result_1() As Object
        Dim Compares() As Object
        Dim Head_String As Object
        Dim Split_String As Object
        Dim Mid_String As Object
        Dim Rate_String As Object
        Dim Tail_String As Object
        Dim Grid_Object As Object
        Dim return_info As Object
        Dim First_Value As Object
        Dim Second_Value As Object
        Dim Rate_Value As Object
        Dim Result_String As Object

        Split_String = ""
        Tail_String = ""
        Head_String = ""
        Mid_String = ""
        Rate_String = ""
        Grid_Object = DTgv_Output

        With DTView
            return_info = .Get_return_info(Grid_Object, 1)
            If Is_Empty_Value(return_info) Then
                return_info = ""
            End If
            Compares = Split(CStr(return_info), ",")
            First_Value = Compares(0)
            Second_Value = Compares(1)
        End With

        ' Multiplying by 1 forces the split-off text into a number before the zero test, so a zero
        ' first value yields a rate of 0 instead of a division by zero.
        If First_Value * 1 <> 0 Then
            Rate_Value = Second_Value / First_Value
        Else
            Rate_Value = 0
        End If

        Result_String = Head_String & First_Value & Split_String & Mid_String & ToNumber_Format(Second_Value, 4)
        Result_String = Result_String & Split_String & Rate_String & ToNumber_Format(Rate_Value, 4) & Tail_String

        Get_Log_Compare_Result_1 = Result_String

    End Function

    ''' <summary>
    ''' Each filter appends a clause ending in " and ". The trailing one is trimmed at the end, and
    ''' the result is " where ..." or an empty string when no filter applies.
    ''' </summary>
    Private Function Get_QueryString() As Object
        Dim First_Year As Object
        Dim First_Month As Object
        Dim Last_Year As Object
        Dim Last_Month As Object
        Dim Amount_Text As Object
        Dim Member_Text As Object
        Dim Over_Check As Object
        Dim Condition_1 As Object
        Dim Condition_2 As Object
        Dim Date_Check As Boolean
        Dim trnString As Object

        trnString = ""

        With Me
            First_Year = Year(.Dtp_First_Year.Value)
            First_Month = Month(.Dtp_First_Month.Value)
            Last_Year = Year(.Dtp_Last_Year.Value)
            Last_Month = Month(.Dtp_Last_Month.Value)
            Amount_Text = .txtAmount.Text
            Member_Text = .txtMember.Text
            Over_Check = .chkOver.Checked
            Condition_2 = Get_Checked_Items(.lstCondition_2)
            Condition_1 = Get_Checked_Items(.lstCondition_1)
        End With

        Date_Check = chkDate.Checked
        ' The date range only applies when chkDate is ticked.
        If Date_Check Then
            If Not Is_Empty_Value(First_Year) And Not Is_Empty_Value(First_Month) Then
                ' The lower bound is the first day of the first month, inclusive.
                trnString = trnString & "Payout_Date >= #" & ToDate_Format(CStr(DateSerial(CInt(First_Year), CInt(First_Month), 1)), "") & "# and "
            End If
            If Not Is_Empty_Value(Last_Year) And Not Is_Empty_Value(Last_Month) Then
                ' The upper bound is the first day of the month after the last month, exclusive,
                ' so the whole last month is included. DateAdd also carries December over into the
                ' next year.
                trnString = trnString & "Payout_Date < #" & ToDate_Format(CStr(DateAdd(DateInterval.Month, 1, DateSerial(CInt(Last_Year), CInt(Last_Month), 1))), "") & "# and "
            End If
        End If

        If Not Is_Empty_Value(Condition_1) Then
            ' Each ticked item in lstCondition_1 is matched against the Project column.
            trnString = trnString & Get_In_Condition("Project = ", CStr(Condition_1)) & " and "
        End If

        ' Non-numeric amount text is silently ignored rather than rejected.
        If Not Is_Empty_Value(Amount_Text) AndAlso IsNumeric(Amount_Text) Then
            ' Rewriting through Decimal with the invariant culture keeps a period as the decimal
            ' separator in the SQL text, whatever the user's locale.
            Amount_Text = CDec(Amount_Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
            ' Checked is Boolean, and True compares equal to -1 in VB. So a ticked chkOver gives
            ' "at least" the amount, and an unticked one gives "at most".
            If Over_Check = -1 Then
                trnString = trnString & "Amt * Amount >= " & Amount_Text & " and "
            Else
                trnString = trnString & "Amt * Amount <= " & Amount_Text & " and "
            End If
        End If

        If Not Is_Empty_Value(Condition_2) Then
            trnString = trnString & Get_In_Condition("Occur_Source = ", CStr(Condition_2)) & " and "
        End If

        If Not Is_Empty_Value(Member_Text) Then
            ' The typed member text is mapped through Get_Member_Id and quoted as a string
            ' literal.
            trnString = trnString & "Member_Id = '" & xMemberFunction.Get_Member_Id(Member_Text) & "' and "
        End If

        If Not Is_Empty_Value(trnString) Then
            ' Drops the last 5 characters, which are exactly the trailing " and ".
            trnString = Strings.Left(CStr(trnString), Len(trnString) - 5)
        End If

        If Is_Empty_Value(trnString) Then
            Get_QueryString = ""
        Else
            Get_QueryString = " where " & trnString
        End If
    End Function

    Public Sub DataViewTable()
        DTgv_Output.Visible = True
        Txt_output.Visible = False
    End Sub

    ''' <summary>
    ''' The text is regenerated from the grid each time this view is shown, so it reflects the
    ''' grid's current contents. A conversion failure leaves the empty text box visible and reports
    ''' the error.
    ''' </summary>
    Public Sub DataViewText()
        DTgv_Output.Visible = False
        Txt_output.Visible = True
        Try
            DTView.GetDailyDisplayTextContent(Txt_output, DTgv_Output, -1, -1)
        Catch exp As Exception
            MsgBox("텍스트뷰로 데이터변환과정에서 오류가 발생했습니다!" + exp.Message, MsgBoxStyle.Exclamation, "Information")
        End Try
    End Sub

    ''' <summary>
    ''' Registers a "Search" entry for this module before initialising. Any failure here, including
    ''' in InitForm or InitControl, is only shown as a message, and the form still opens.
    ''' </summary>
    Private Sub Frm_Trnfomation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Icon = Frm_Main.Icon
            moduleListener.Insert(moduleListener.Get_module_name(Me.Name), "Search")
            InitForm()
            InitControl()
            Me.AutoScroll = True
            With Splitter_Input
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
            With Splitter_Output
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
            With Splitter_Month
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
            With Splitter_Result
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With

        Catch exp As Exception
            MsgBox("환차손 분석화면로드과정에서 오루가 발생했습니다!" + exp.Message, MsgBoxStyle.Exclamation, "Information")
        End Try
    End Sub

    Private Sub frm_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        moduleListener.Insert(moduleListener.Get_module_name(Me.Name), "Close")
        ' The menu is only reactivated when auto-refresh is on.
        If xAutorefresh = True Then
            Set_Menu_Active()
        End If
    End Sub

    ''' <summary>
    ''' Copies from the text view only, not from the grid.
    ''' </summary>
    Private Sub OnDataGridCopy(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuCopy.Click
        Me.Txt_output.Copy()
    End Sub

    Private Sub OnSelectAll(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuSelectAll.Click
        Me.Txt_output.SelectAll()
    End Sub

    ''' <summary>
    ''' The three print items each send the text view's contents to a different print layout.
    ''' </summary>
    Private Sub OnHorzPrint(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem5.Click
        GetDailyHorzPrintTextContent(Me.Txt_output)
    End Sub

    Private Sub OnVertPrint(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem6.Click
        GetDailyVertPrintTextContent(Me.Txt_output)
    End Sub

    Private Sub OnOnePrint(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem7.Click
        GetOnePrintTextContent(Me.Txt_output)
    End Sub


    Private Sub DataTableCheck(ByVal sender As Object, ByVal e As EventArgs) Handles ContextTableView.Click
        DataViewTable()

    End Sub

    Private Sub DataTextCheck(ByVal sender As Object, ByVal e As EventArgs) Handles ContextTextView.Click
        DataViewText()

    End Sub
End Class
