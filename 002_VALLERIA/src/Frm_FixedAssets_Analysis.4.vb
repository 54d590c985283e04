Partial Public Class Frm_FixedAssets_Analysis
    Inherits Form

    Public Sub initForm()

        Dim xDate

        ' Start pickers get one year before today and end pickers get today, so the first load
        ' covers the past year.
        xDate = DateAdd(DateInterval.Year, -1, Today)

        With Me
            .dtp_OpenDateTime_F_1.Value = xDate
            .dtp_BuildDateTime_F_2.Value = xDate
            .dtp_OpenDateTime_L_1.Value = Today
            .dtp_BuildDateTime_L_2.Value = Today

            .chk_Type_NO_0.Checked = True
            .ck_isIncludeNextDir_0.Checked = True
            ' With options 2 to 5 cleared, GetString_SQL uses state 1.
            .rb_Query_2.Checked = False
            .rb_Query_3.Checked = False
            .rb_Query_4.Checked = False
            .rb_Query_5.Checked = False
            .chk_OpenDateTime_1.Checked = True
            .chk_WarrantyExpirationDate_1.Checked = False
            .chk_Number_1.Checked = False
            .chk_IncludeYears_1.Checked = True
            .chk_StartUseDateTime_2.Checked = False

            .txt_Type_NO_0.Text = ""
            .txt_TypeEnd_NO_0.Text = ""
            .ComboBox4.Text = ""
            .ComboBox1.Text = ""
            .ComboBox5.Text = ""
            .ComboBox6.Text = ""
            .ComboBox7.Text = ""
        End With

        ' Filters are reset before loading so the first load uses these defaults.
        BindData(GetData())

    End Sub

    Private Function GetString_SQL()

        Dim State, tmp_SQL
        Dim tmp As String

        tmp = ""

        ' rb_Query_5 is tested first, so it wins if several options are checked; with none of 2 to
        ' 5 checked, the state falls back to 1.
        If Me.rb_Query_5.Checked Then
            State = 5
        ElseIf Me.rb_Query_2.Checked Then
            State = 2
        ElseIf Me.rb_Query_3.Checked Then
            State = 3
        ElseIf Me.rb_Query_4.Checked Then
            State = 4
        Else
            State = 1
        End If

        ' State 5 has no Case, so tmp keeps the value set before the Select.
        Select Case State
            Case 1
                tmp = ""
            Case 2
                tmp = ""
            Case 3
                tmp = ""
            Case 4
                tmp = ""
        End Select

        tmp_SQL = DBModule.GetSQLData(tmp)

        Return tmp_SQL

    End Function


End Class
