' Handlers for a house buy-or-rent form: buttons that regenerate individual field values, a save
' routine, and guarded change handlers that rebuild dependent controls. Each generate button fills
' one control through CreateSFObs and then calls GetInfoForAutomatic. Saving asks for
' confirmation, runs a statement, then writes one name/value record per listed control through the
' shared g_common.conn_db recordset, and releases the connection on both success and failure.
' While a full reload is running, the isRefreshing flag makes the individual change handlers skip
' their own InitCommCtr or CreateCFJudgement calls.
Partial Public Class Frm_Buy_Or_Rent_House
    Inherits Form

    ''' <summary>
    ''' Set only inside txt_cqtdc_TextChanged. While it is True, every guarded handler below does
    ''' nothing, so controls changed by LoadModuleData and RefreshAllCtr do not trigger the same
    ''' rebuild steps again partway through.
    ''' </summary>
    Private isRefreshing As Boolean

    ''' <summary>
    ''' Each generate handler follows the same two steps: fill one control, then call
    ''' GetInfoForAutomatic so it runs after the new value is in place.
    ''' </summary>
    Private Sub btn_create_bh_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
        CreateSFObs.CreateSerialNumber(txt_bh, 0, 100, "", False, False)
        GetInfoForAutomatic()
    End Sub

    Private Sub btn_create_sell_price_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
        CreateSFObs.CreateSellPrice(txt_fksj, 0, 100)
        GetInfoForAutomatic()
    End Sub

    Private Sub btn_create_g_price_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
        ' Uses the same CreateSellPrice call as txt_fksj, but with 10000000000.0 in place of 100
        ' as the third argument.
        CreateSFObs.CreateSellPrice(txt_sale_add_price, 0, 10000000000.0)
        GetInfoForAutomatic()
    End Sub

    Private Sub btn_create_price_a_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
        CreateSFObs.CreateSellPrice(txt_sale_main_price1, 0, 10000000000.0)
        GetInfoForAutomatic()
    End Sub

    Private Sub btn_create_pm_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
        ' Three handlers pass 1 as the third argument, here and for Txt_hh_fenchengbilv and
        ' txt_hh_chengjiao_rate, where the price and area fields pass 100 or 10000000000.0.
        CreateSFObs.CreateSellPrice(Txt_premium_rate, 0, 1)
        GetInfoForAutomatic()
    End Sub

    Private Sub btn_create_bjsj_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
        CreateSFObs.CreateSerialNumber(TextBox48, 0, 100, "", False, False)
        GetInfoForAutomatic()
    End Sub

    Private Sub btn_create_mj_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
        CreateSFObs.CreateSellPrice(txt_buy_land_area, 0, 10000000000.0)
        GetInfoForAutomatic()
    End Sub

    Private Sub btn_create_rate_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
        CreateSFObs.CreateSellPrice(Txt_hh_fenchengbilv, 0, 1)
        GetInfoForAutomatic()
    End Sub

    Private Sub btn_create_pricea_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
        CreateSFObs.CreateSellPrice(txt_hh_chengjiao_rate, 0, 1)
        GetInfoForAutomatic()
    End Sub

    Private Sub btn_create_xzsj_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
        CreateSFObs.CreateSerialNumber(txt_xzsj, 0, 100, "", False, False)
        GetInfoForAutomatic()
    End Sub

    ''' <summary>
    ''' Saves 27 controls as separate rows, each with the control name in one field and its current
    ''' value in another.
    ''' </summary>
    Private Sub btn_save_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Dim strArrayDate1 As Object(,)
        Dim str As Object
        Dim iRowIndex As Integer
        Dim recordset As ADODB.Recordset
        Dim flag As Boolean
        Dim obj As Object
        ' The bounds are 27 and 2, so rows 1 to 27 and columns 1 to 2 are used and index 0 stays
        ' empty. Adding a control means raising the first bound, filling both columns for the new
        ' row and raising the loop limit to match.
        strArrayDate1 = New Object(27, 2) {}
        ' Choosing No returns before anything is collected or written.
        flag = MsgBox(g_code.GroupCode(&H5B1B0), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, g_code.GroupCode(&H5B1C2)) = MsgBoxResult.No
        If flag Then
            Exit Sub
        End If
        ' Column 1 holds each control's Name, and the field values below reuse the same row
        ' numbers. For example, row 18 pairs txt_bh.Name with txt_bh.Text.
        strArrayDate1(1, 1) = txt_house_code.Name
        strArrayDate1(2, 1) = txt_buyer.Name
        strArrayDate1(3, 1) = txt_buy_man.Name
        strArrayDate1(4, 1) = ComboBox15.Name
        strArrayDate1(5, 1) = Cmb_price_change.Name
        strArrayDate1(6, 1) = ComboBox9.Name
        strArrayDate1(7, 1) = txt_buildings_name.Name
        strArrayDate1(8, 1) = TextBox40.Name
        strArrayDate1(9, 1) = TextBox10.Name
        strArrayDate1(10, 1) = txt_premium_premium_rate.Name
        strArrayDate1(11, 1) = txt_buy_owner_name.Name
        strArrayDate1(12, 1) = txt_hh_chengjiao_price.Name
        strArrayDate1(13, 1) = ComboBox10.Name
        strArrayDate1(14, 1) = CheckBox6.Name
        strArrayDate1(15, 1) = txt_hh_man.Name
        strArrayDate1(16, 1) = txt_premium_contract_num.Name
        strArrayDate1(17, 1) = txt_delegate_ny.Name
        strArrayDate1(18, 1) = txt_bh.Name
        strArrayDate1(19, 1) = txt_fksj.Name
        strArrayDate1(20, 1) = txt_sale_add_price.Name
        strArrayDate1(21, 1) = txt_sale_main_price1.Name
        strArrayDate1(22, 1) = Txt_premium_rate.Name
        strArrayDate1(23, 1) = TextBox48.Name
        strArrayDate1(24, 1) = txt_buy_land_area.Name
        strArrayDate1(25, 1) = Txt_hh_fenchengbilv.Name
        strArrayDate1(26, 1) = txt_hh_chengjiao_rate.Name
        strArrayDate1(27, 1) = txt_xzsj.Name
        strArrayDate1(1, 2) = txt_house_code.Text
        strArrayDate1(2, 2) = txt_buyer.Text
        strArrayDate1(3, 2) = txt_buy_man.Text
        strArrayDate1(4, 2) = ComboBox15.Text
        strArrayDate1(5, 2) = Cmb_price_change.Text
        strArrayDate1(6, 2) = ComboBox9.Text
        strArrayDate1(7, 2) = txt_buildings_name.Text
        strArrayDate1(8, 2) = TextBox40.Text
        strArrayDate1(9, 2) = TextBox10.Text
        strArrayDate1(10, 2) = txt_premium_premium_rate.Text
        strArrayDate1(11, 2) = txt_buy_owner_name.Text
        strArrayDate1(12, 2) = txt_hh_chengjiao_price.Text
        strArrayDate1(13, 2) = ComboBox10.Text
        ' This is the only row that stores a Boolean instead of a Text string, so its value field
        ' receives True or False.
        strArrayDate1(14, 2) = CheckBox6.Checked
        strArrayDate1(15, 2) = txt_hh_man.Text
        strArrayDate1(16, 2) = txt_premium_contract_num.Text
        strArrayDate1(17, 2) = txt_delegate_ny.Text
        strArrayDate1(18, 2) = txt_bh.Text
        strArrayDate1(19, 2) = txt_fksj.Text
        strArrayDate1(20, 2) = txt_sale_add_price.Text
        strArrayDate1(21, 2) = txt_sale_main_price1.Text
        strArrayDate1(22, 2) = Txt_premium_rate.Text
        strArrayDate1(23, 2) = TextBox48.Text
        strArrayDate1(24, 2) = txt_buy_land_area.Text
        strArrayDate1(25, 2) = Txt_hh_fenchengbilv.Text
        strArrayDate1(26, 2) = txt_hh_chengjiao_rate.Text
        strArrayDate1(27, 2) = txt_xzsj.Text
        Try
            ' Runs one statement through SqlExt before the recordset is opened. Both statements
            ' come from GroupCode.
            obj = g_code.GroupCode(&H5B1D2)
            g_common.Pub_Conn_Switch.SqlExt(CStr(obj))
            str = g_code.GroupCode(&H5B220)
            ' The recordset is kept in g_common.conn_db so that both the success path and the
            ' Catch block can close it.
            g_common.conn_db = g_common.Pub_Conn_Switch.QueryExt(CStr(str))
            recordset = g_common.conn_db
            ' Each iteration adds and commits a separate record. If row 10 fails, rows 1 to 9 are
            ' already written and the Catch block only reports the error.
            For iRowIndex = 1 To 27
                recordset.AddNew()
                recordset.Fields(g_code.GroupCode(&H5B26E)).Value = strArrayDate1(iRowIndex, 1)
                recordset.Fields(g_code.GroupCode(&H5B286)).Value = strArrayDate1(iRowIndex, 2)
                recordset.Update()
            Next
            ' Only the local reference is cleared. g_common.conn_db still refers to the same
            ' recordset and is closed two lines later.
            recordset = Nothing
            MsgBox(g_code.GroupCode(&H5B294), MsgBoxStyle.Exclamation, g_code.GroupCode(&H5B2A2))
            ' On success the sequence is: close the recordset, clear the shared reference,
            ' disconnect, then close the form.
            g_common.conn_db.Close()
            g_common.conn_db = Nothing
            g_common.Pub_Conn_Switch.DbDisconnect()
            Close()
        Catch exception1 As Exception
            ' The error text from the exception is appended to the message. The form stays open so
            ' the user can retry.
            MsgBox(g_code.GroupCode(&H5B2B2) & exception1.Message, MsgBoxStyle.Exclamation, g_code.GroupCode(&H5B2D6))
            ' Closes only a recordset that exists and is not already closed, so a failure inside
            ' QueryExt or after the Close call does not raise a second error here.
            If g_common.conn_db IsNot Nothing Then
                If g_common.conn_db.State <> ADODB.ObjectStateEnum.adStateClosed Then
                    g_common.conn_db.Close()
                End If
                g_common.conn_db = Nothing
            End If
            g_common.Pub_Conn_Switch.DbDisconnect()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the three rebuild steps in order. Each guarded handler below calls just one of the
    ''' first two steps.
    ''' </summary>
    Private Sub RefreshAllCtr()
        InitCommCtr()
        CreateCFJudgement()
        RefreshCommCtr()
    End Sub

    Private Sub txt_cqtdc_TextChanged(ByVal d As System.Object, ByVal e As System.EventArgs)
        ' A log entry is written before the reload begins.
        g_common.g_module_log.Insert(g_common.g_module_log.Get_module_name(Name), g_code.GroupCode(&H5B2E6))
        ' Set before loading, so that control events raised by LoadModuleData and RefreshAllCtr
        ' hit the guard and return.
        isRefreshing = True
        Try
            LoadModuleData()
            RefreshAllCtr()
        Finally
            ' Placed in Finally so the flag is cleared even if loading throws. Otherwise the
            ' guarded handlers would stay disabled.
            isRefreshing = False
        End Try
    End Sub

    Private Sub txt_cqtdc_Validating(ByVal d As System.Object, ByVal e As System.EventArgs)
        ' All four txt_ccss and txt_dysm handlers, and this one, rerun InitCommCtr on their own
        ' only outside a full reload.
        If Not isRefreshing Then
            InitCommCtr()
        End If
    End Sub

    Private Sub txt_ccss_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
        If Not isRefreshing Then
            InitCommCtr()
        End If
    End Sub

    Private Sub txt_ccss_GotFocus(ByVal d As System.Object, ByVal e As System.EventArgs)
        If Not isRefreshing Then
            InitCommCtr()
        End If
    End Sub

    Private Sub txt_ccss_TextChanged(ByVal d As System.Object, ByVal e As System.EventArgs)
        If Not isRefreshing Then
            InitCommCtr()
        End If
    End Sub

    Private Sub txt_dysm_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
        If Not isRefreshing Then
            InitCommCtr()
        End If
    End Sub

    Private Sub txt_dysm_Validating(ByVal d As System.Object, ByVal e As System.EventArgs)
        If Not isRefreshing Then
            InitCommCtr()
        End If
    End Sub

    Private Sub txt_dysm_VisibleChanged(ByVal d As System.Object, ByVal e As System.EventArgs)
        If Not isRefreshing Then
            InitCommCtr()
        End If
    End Sub

    ''' <summary>
    ''' The txt_cfjg and txt_cfsl handlers rerun only CreateCFJudgement, under the same guard.
    ''' </summary>
    Private Sub txt_cfjg_TextChanged(ByVal d As System.Object, ByVal e As System.EventArgs)
        If Not isRefreshing Then
            CreateCFJudgement()
        End If
    End Sub

    Private Sub txt_cfjg_Validating(ByVal d As System.Object, ByVal e As System.EventArgs)
        If Not isRefreshing Then
            CreateCFJudgement()
        End If
    End Sub

    Private Sub txt_cfsl_TextChanged(ByVal d As System.Object, ByVal e As System.EventArgs)
        If Not isRefreshing Then
            CreateCFJudgement()
        End If
    End Sub

    Private Sub txt_cfsl_Validating(ByVal d As System.Object, ByVal e As System.EventArgs)
        If Not isRefreshing Then
            CreateCFJudgement()
        End If
    End Sub

End Class
