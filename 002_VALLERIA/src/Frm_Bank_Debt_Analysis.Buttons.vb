' Connects the debt-analysis form's buttons and tab switching to its working methods. On load it
' logs a fixed label under a module name taken from the form's Name, then calls Init_Controls
' before Select_Data. The calculate, refresh, print and save buttons each hand off to a single
' method. Each reset button clears only its own tab's inputs back to their defaults. Changing the
' tab makes Enter trigger that tab's save button.
Partial Public Class Frm_Bank_Debt_Analysis
    Inherits Form

    ''' <summary>
    ''' One handler serves four close buttons, so closing from any tab closes the whole form.
    ''' </summary>
    Private Sub btn_close_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles CmdClose.Click, CmdClose_1.Click, CmdClose_2.Click, CmdClose_3.Click
        Me.Close()
    End Sub

    Private Sub Frm_Bank_Debt_Analysis_Load(ByVal d As Object, ByVal e As EventArgs) Handles Me.Load
        ' The log entry is written first, so it is recorded even if the setup steps after it
        ' throw.
        Modules.M_Module.M_Log.Insert(Modules.M_Module.M_Log.Get_module_name(Me.Name), "이자계산")
        ' Init_Controls always runs before Select_Data on each load.
        Me.Init_Controls()
        Me.Select_Data()
    End Sub

    Private Sub btn_calc_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles CmdCalculate.Click
        Call Get_Calc_Result()
    End Sub

    Private Sub btn_b_clear_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles CmdReset.Click
        ' Both members of each radio pair are set explicitly, which puts the contract and type
        ' options back to their defaults.
        Me.rbtn_contract_02.Checked = True
        Me.rbtn_contract_01.Checked = False
        Me.rbtn_b_type_01.Checked = True
        Me.rbtn_b_type_02.Checked = False
        Me.txt_b_01.Text = ""
        Me.txt_b_02.Text = ""
        Me.txt_b_03.Text = ""
        Me.txt_b_04.Text = ""
        Me.txt_b_05.Text = ""
        Me.txt_b_06.Text = ""
        Me.txt_b_07.Text = ""
        Me.txt_b_08.Text = ""
        Me.txt_b_09.Text = ""
        Me.txt_b_90.Text = ""
        Me.txt_b_92.Text = ""
        Me.txt_s_01.Text = ""
        Me.txt_s_03.Text = ""
        Me.txt_s_04.Text = ""
        Me.txt_s_05.Text = ""
        Me.txt_s_06.Text = ""
    End Sub

    ''' <summary>
    ''' Option changes and value changes both go through Refresh_Display, so the refresh logic lives
    ''' in one place.
    ''' </summary>
    Private Sub Display_Option_Changed(ByVal d As Object, ByVal e As System.EventArgs)
        Me.Refresh_Display()
    End Sub

    Private Sub Display_Value_Changed(d As Object, e As EventArgs)
        Me.Refresh_Display()
    End Sub

    Private Sub btn_refresh_Click(d As Object, e As EventArgs)
        Call Me.Reload_Data()
    End Sub

    Private Sub btn_d_clear_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles CmdReset_1.Click
        ' Unlike the fields below, txt_d_91 is refilled with a fixed notice text instead of being
        ' emptied, so the notice survives a reset.
        Me.txt_d_91.Text = "현재 제시된 금리는 이율 수정 제시금리로 오늘자 기준 제시금리와 상이할 수 있습니다."
        Me.txt_d_01.Text = ""
        Me.txt_d_02.Text = ""
        Me.txt_d_03.Text = ""
        Me.txt_d_04.Text = ""
        Me.txt_d_05.Text = ""
        Me.txt_d_06.Text = ""
    End Sub

    Private Sub btn_print_Click(ByVal d As Object, ByVal e As System.EventArgs)
        Call Me.Print()
    End Sub

    Private Sub btn_reset_Click(ByVal d As Object, ByVal e As EventArgs) Handles CmdReset_2.Click
        Me.txt_b_13.Text = ""
        ' cmb_time goes back to a fixed default entry instead of blank, and dt_s_02 and dt_b_02
        ' are set to today rather than cleared.
        Me.cmb_time.Text = "건물"
        Me.dt_b_03.Text = ""
        Me.dt_s_02.Value = Today
        Me.dt_b_02.Value = Today
        Me.rbtn_b_susu_01.Checked = True
        Me.rbtn_b_susu_02.Checked = False
        Me.txt_b_14.Text = ""
        Me.rbtn_b_sudung.Checked = True
        Me.chk_s_01.Checked = False
        Me.txt_b_15.Text = ""
        Me.dt_b_01.Text = ""
        Me.txt_b_28.Text = ""
        Me.txt_b_29.Text = ""
        Me.dt_s_01.Text = ""
        Me.txt_s_12.Text = ""
        Me.txt_s_13.Text = ""
        Me.txt_s_23.Text = ""
        Me.txt_b_23.Text = ""
    End Sub

    Private Sub btn_output_Click(ByVal d As Object, ByVal e As EventArgs)
        Me.Save_Result()
    End Sub

    Private Sub btn_h_clear_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles CmdReset_3.Click
        Me.txt_h_01.Text = ""
        Me.txt_h_02.Text = ""
        Me.txt_h_03.Text = ""
        Me.txt_h_04.Text = ""
        Me.txt_h_05.Text = ""
        Me.txt_h_06.Text = ""
        Me.txt_h_11.Text = ""
        Me.txt_h_12.Text = ""
        Me.txt_h_20.Text = ""
    End Sub

    Private Sub tabcontrol_calc_SelectedIndexChanged(ByVal d As Object, ByVal e As EventArgs) Handles tpDebtCalc.SelectedIndexChanged
        ' Indexes 0 to 3 match the b, s, d and h save buttons in order. Any other index leaves
        ' AcceptButton as it was.
        Select Case Me.tabcontrol_calc.SelectedIndex
            Case 0
                Me.AcceptButton = btn_b_save
            Case 1
                Me.AcceptButton = btn_s_save
            Case 2
                Me.AcceptButton = btn_d_save
            Case 3
                Me.AcceptButton = btn_h_save
        End Select
    End Sub
End Class
