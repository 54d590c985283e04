Partial Class Frm_Buy_Or_Rent_House
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabPageBuyOrRentHouse = New System.Windows.Forms.TabControl()
        Me.TabPageRentOrBuy = New System.Windows.Forms.TabPage()
        Me.TabPageBuyHouse = New System.Windows.Forms.TabPage()
        Me.TabPageChangeHouse1 = New System.Windows.Forms.TabPage()
        Me.TabPageOtherCalc = New System.Windows.Forms.TabPage()
        Me.gbRentOrBuy = New System.Windows.Forms.GroupBox()
        Me.gbBuy = New System.Windows.Forms.GroupBox()
        Me.gbDebt = New System.Windows.Forms.GroupBox()
        Me.gbChangeHouse = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtMonthAmt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtIncreaseRateYear = New System.Windows.Forms.TextBox()
        Me.LabelSubject = New System.Windows.Forms.Label()
        Me.txtYearRequired = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTotalRentFee = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtYearAverageAmt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtFuturePrice = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtAnnualAmt = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtPaymentYear = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtDebtRate = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtDebtAmt = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtFirstRate = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtRentorbuyResult = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txtDepositRate = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txtMonthAmtRequired = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.txtOwnAmt = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.txtDebtYearRate = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.txtBuyDebtAmt = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txtFirstPayRate = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.txtPresentTotalPrice = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtPresentAmt = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txtIncreaseNum = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.txtIncreaseRateHouse = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtBuyYear = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.txtHouseAmt = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.txtCarPlaceAmt = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.txtPrecentHouseAmt = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.txtPerSquare = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.txtFamilyMember = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.txtPresentCarPlaceAmt = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txtBuyResult = New System.Windows.Forms.TextBox()
        Me.cbCarPlaceInDebt = New System.Windows.Forms.CheckBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.txtBuyPaymentYear = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.txtMonthPayInterest = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.txtBuyDebtResult = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.txtMonthPaymentAmt = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.txtChangeResult = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.txtMonthIncreaseDepositAmt = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.txtAnnualPaymentAmt = New System.Windows.Forms.TextBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.txtNewHousePayYear = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.txtChangeHouseDebtRate = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.txtChangeHouseDebtAmt = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.txtChangeHouseOwnAmt = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.txtChangeHouseFirstRate = New System.Windows.Forms.TextBox()
        Me.lbl_TextBox1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.lbl_TextBox2 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.lbl_TextBox3 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.lbl_TextBox4 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.lbl_TextBox5 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.lbl_TextBox6 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.lbl_TextBox7 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.lbl_TextBox8 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.lbl_TextBox9 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.lbl_TextBox10 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.lbl_TextBox47 = New System.Windows.Forms.Label()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.lbl_TextBox48 = New System.Windows.Forms.Label()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.lbl_TextBox49 = New System.Windows.Forms.Label()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.lbl_TextBox50 = New System.Windows.Forms.Label()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.lbl_TextBox51 = New System.Windows.Forms.Label()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.lbl_TextBox52 = New System.Windows.Forms.Label()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.lbl_for_rent_total_fee = New System.Windows.Forms.Label()
        Me.for_rent_total_fee = New System.Windows.Forms.TextBox()
        Me.lbl_a_avg_rent_fee = New System.Windows.Forms.Label()
        Me.a_avg_rent_fee = New System.Windows.Forms.TextBox()
        Me.lbl_a_house_price = New System.Windows.Forms.Label()
        Me.a_house_price = New System.Windows.Forms.TextBox()
        Me.lbl_a_pay_first_ratio = New System.Windows.Forms.Label()
        Me.a_pay_first_ratio = New System.Windows.Forms.TextBox()
        Me.lbl_a_loan_amount = New System.Windows.Forms.Label()
        Me.a_loan_amount = New System.Windows.Forms.TextBox()
        Me.lbl_a_loan_rate = New System.Windows.Forms.Label()
        Me.a_loan_rate = New System.Windows.Forms.TextBox()
        Me.lbl_a_loan_year = New System.Windows.Forms.Label()
        Me.a_loan_year = New System.Windows.Forms.TextBox()
        Me.lbl_a_earn_cost_profit = New System.Windows.Forms.Label()
        Me.a_earn_cost_profit = New System.Windows.Forms.TextBox()
        Me.lbl_a_month_profit = New System.Windows.Forms.Label()
        Me.a_month_profit = New System.Windows.Forms.TextBox()
        Me.lbl_a_result = New System.Windows.Forms.Label()
        Me.a_result = New System.Windows.Forms.TextBox()
        Me.lbl_a_month_rent = New System.Windows.Forms.Label()
        Me.a_month_rent = New System.Windows.Forms.TextBox()
        Me.lbl_rent_increase_rate = New System.Windows.Forms.Label()
        Me.rent_increase_rate = New System.Windows.Forms.TextBox()
        Me.lbl_rent_year_c = New System.Windows.Forms.Label()
        Me.rent_year_c = New System.Windows.Forms.TextBox()
        Me.lbl_buy_house_price = New System.Windows.Forms.Label()
        Me.buy_house_price = New System.Windows.Forms.TextBox()
        Me.lbl_b_loan_ratio = New System.Windows.Forms.Label()
        Me.b_loan_ratio = New System.Windows.Forms.TextBox()
        Me.lbl_b_loan_rate = New System.Windows.Forms.Label()
        Me.b_loan_rate = New System.Windows.Forms.TextBox()
        Me.lbl_month_loss_ratio = New System.Windows.Forms.Label()
        Me.month_loss_ratio = New System.Windows.Forms.TextBox()
        Me.lbl_b_first_pay = New System.Windows.Forms.Label()
        Me.b_first_pay = New System.Windows.Forms.TextBox()
        Me.lbl_b_month_loss = New System.Windows.Forms.Label()
        Me.b_month_loss = New System.Windows.Forms.TextBox()
        Me.lbl_b_loan_amount = New System.Windows.Forms.Label()
        Me.b_loan_amount = New System.Windows.Forms.TextBox()
        Me.lbl_b_house_cost = New System.Windows.Forms.Label()
        Me.b_house_cost = New System.Windows.Forms.TextBox()
        Me.lbl_b_total_cost = New System.Windows.Forms.Label()
        Me.b_total_cost = New System.Windows.Forms.TextBox()
        Me.lbl_b_month_pay = New System.Windows.Forms.Label()
        Me.b_month_pay = New System.Windows.Forms.TextBox()
        Me.lbl_pay_accumulation_fund = New System.Windows.Forms.Label()
        Me.pay_accumulation_fund = New System.Windows.Forms.TextBox()
        Me.lbl_b_total_interest = New System.Windows.Forms.Label()
        Me.b_total_interest = New System.Windows.Forms.TextBox()
        Me.lbl_b_sell_profit = New System.Windows.Forms.Label()
        Me.b_sell_profit = New System.Windows.Forms.TextBox()
        Me.lbl_b_sell_price = New System.Windows.Forms.Label()
        Me.b_sell_price = New System.Windows.Forms.TextBox()
        Me.lbl_b_buy_result = New System.Windows.Forms.Label()
        Me.b_buy_result = New System.Windows.Forms.TextBox()
        Me.lbl_b_serve_fee = New System.Windows.Forms.Label()
        Me.b_serve_fee = New System.Windows.Forms.TextBox()
        Me.lbl_build_area = New System.Windows.Forms.Label()
        Me.build_area = New System.Windows.Forms.TextBox()
        Me.lbl_serve_price_ratio = New System.Windows.Forms.Label()
        Me.serve_price_ratio = New System.Windows.Forms.TextBox()
        Me.lbl_b_month_total = New System.Windows.Forms.Label()
        Me.b_month_total = New System.Windows.Forms.TextBox()
        Me.lbl_b_debt_result = New System.Windows.Forms.Label()
        Me.b_debt_result = New System.Windows.Forms.TextBox()
        Me.lbl_b_pay_debt_type = New System.Windows.Forms.Label()
        Me.b_pay_debt_type = New System.Windows.Forms.TextBox()
        Me.lbl_b_h_total_a_amt = New System.Windows.Forms.Label()
        Me.b_h_total_a_amt = New System.Windows.Forms.TextBox()
        Me.lbl_b_name_a_amt = New System.Windows.Forms.Label()
        Me.b_name_a_amt = New System.Windows.Forms.TextBox()
        Me.lbl_middle_relationship_amt = New System.Windows.Forms.Label()
        Me.middle_relationship_amt = New System.Windows.Forms.TextBox()
        Me.lbl_b_down_pmt_amt = New System.Windows.Forms.Label()
        Me.b_down_pmt_amt = New System.Windows.Forms.TextBox()
        Me.lbl_b_closing_costs_amt = New System.Windows.Forms.Label()
        Me.b_closing_costs_amt = New System.Windows.Forms.TextBox()
        Me.lbl_b_moving_amt = New System.Windows.Forms.Label()
        Me.b_moving_amt = New System.Windows.Forms.TextBox()
        Me.lbl_b_renovation_amt = New System.Windows.Forms.Label()
        Me.b_renovation_amt = New System.Windows.Forms.TextBox()
        Me.lbl_lowest_price_amt = New System.Windows.Forms.Label()
        Me.lowest_price_amt = New System.Windows.Forms.TextBox()
        Me.lbl_highest_price_amt = New System.Windows.Forms.Label()
        Me.highest_price_amt = New System.Windows.Forms.TextBox()
        Me.lbl_c_interest = New System.Windows.Forms.Label()
        Me.c_interest = New System.Windows.Forms.TextBox()
        Me.lbl_c_invest_amount = New System.Windows.Forms.Label()
        Me.c_invest_amount = New System.Windows.Forms.TextBox()
        Me.lbl_build_object_code = New System.Windows.Forms.Label()
        Me.build_object_code = New System.Windows.Forms.TextBox()
        Me.lbl_pay_bank_interest_percent = New System.Windows.Forms.Label()
        Me.pay_bank_interest_percent = New System.Windows.Forms.TextBox()
        Me.lbl_c_total = New System.Windows.Forms.Label()
        Me.c_total = New System.Windows.Forms.TextBox()
        Me.lbl_c_invest_rate = New System.Windows.Forms.Label()
        Me.c_invest_rate = New System.Windows.Forms.TextBox()
        Me.lbl_c_year_amount = New System.Windows.Forms.Label()
        Me.c_year_amount = New System.Windows.Forms.TextBox()
        Me.lbl_c_year_ratio = New System.Windows.Forms.Label()
        Me.c_year_ratio = New System.Windows.Forms.TextBox()
        Me.lbl_c_profit = New System.Windows.Forms.Label()
        Me.c_profit = New System.Windows.Forms.TextBox()
        Me.lbl_main_rent_head = New System.Windows.Forms.Label()
        Me.main_rent_head = New System.Windows.Forms.TextBox()
        Me.lbl_object_modify_percent = New System.Windows.Forms.Label()
        Me.object_modify_percent = New System.Windows.Forms.TextBox()
        Me.lbl_c_cost = New System.Windows.Forms.Label()
        Me.c_cost = New System.Windows.Forms.TextBox()
        Me.lbl_c_net = New System.Windows.Forms.Label()
        Me.c_net = New System.Windows.Forms.TextBox()
        Me.lbl_c_balance = New System.Windows.Forms.Label()
        Me.c_balance = New System.Windows.Forms.TextBox()
        Me.lbl_c_base_amount = New System.Windows.Forms.Label()
        Me.c_base_amount = New System.Windows.Forms.TextBox()
        Me.lbl_month_rent = New System.Windows.Forms.Label()
        Me.month_rent = New System.Windows.Forms.TextBox()
        Me.lbl_c_compare = New System.Windows.Forms.Label()
        Me.c_compare = New System.Windows.Forms.TextBox()
        Me.lbl_c_result = New System.Windows.Forms.Label()
        Me.c_result = New System.Windows.Forms.TextBox()
        Me.lbl_c_closing_costs = New System.Windows.Forms.Label()
        Me.c_closing_costs = New System.Windows.Forms.TextBox()
        Me.lbl_c_r_e_tax = New System.Windows.Forms.Label()
        Me.c_r_e_tax = New System.Windows.Forms.TextBox()
        Me.lbl_c_homeowners_ins = New System.Windows.Forms.Label()
        Me.c_homeowners_ins = New System.Windows.Forms.TextBox()
        Me.lbl_c_estimate_monthly_repairs = New System.Windows.Forms.Label()
        Me.c_estimate_monthly_repairs = New System.Windows.Forms.TextBox()
        Me.lbl_c_monthly_mortgage_insurance_allowance = New System.Windows.Forms.Label()
        Me.c_monthly_mortgage_insurance_allowance = New System.Windows.Forms.TextBox()
        Me.lbl_c_expected_monthly_rate_of_appreciation = New System.Windows.Forms.Label()
        Me.c_expected_monthly_rate_of_appreciation = New System.Windows.Forms.TextBox()
        Me.lbl_c_rent_used = New System.Windows.Forms.Label()
        Me.c_rent_used = New System.Windows.Forms.TextBox()
        Me.lbl_c_expected_monthly_rate_of_return_on_investments = New System.Windows.Forms.Label()
        Me.c_expected_monthly_rate_of_return_on_investments = New System.Windows.Forms.TextBox()
        Me.lbl_monthly_difference_amt = New System.Windows.Forms.Label()
        Me.monthly_difference_amt = New System.Windows.Forms.TextBox()
        Me.lbl_txt_bh = New System.Windows.Forms.Label()
        Me.txt_bh = New System.Windows.Forms.TextBox()
        Me.lbl_txt_buildings_name = New System.Windows.Forms.Label()
        Me.txt_buildings_name = New System.Windows.Forms.TextBox()
        Me.lbl_txt_buy_land_area = New System.Windows.Forms.Label()
        Me.txt_buy_land_area = New System.Windows.Forms.TextBox()
        Me.lbl_txt_buy_man = New System.Windows.Forms.Label()
        Me.txt_buy_man = New System.Windows.Forms.TextBox()
        Me.lbl_txt_buy_owner_name = New System.Windows.Forms.Label()
        Me.txt_buy_owner_name = New System.Windows.Forms.TextBox()
        Me.lbl_txt_buyer = New System.Windows.Forms.Label()
        Me.txt_buyer = New System.Windows.Forms.TextBox()
        Me.lbl_txt_delegate_ny = New System.Windows.Forms.Label()
        Me.txt_delegate_ny = New System.Windows.Forms.TextBox()
        Me.lbl_txt_fksj = New System.Windows.Forms.Label()
        Me.txt_fksj = New System.Windows.Forms.TextBox()
        Me.lbl_txt_hh_chengjiao_price = New System.Windows.Forms.Label()
        Me.txt_hh_chengjiao_price = New System.Windows.Forms.TextBox()
        Me.lbl_txt_hh_chengjiao_rate = New System.Windows.Forms.Label()
        Me.txt_hh_chengjiao_rate = New System.Windows.Forms.TextBox()
        Me.lbl_txt_hh_man = New System.Windows.Forms.Label()
        Me.txt_hh_man = New System.Windows.Forms.TextBox()
        Me.lbl_txt_house_code = New System.Windows.Forms.Label()
        Me.txt_house_code = New System.Windows.Forms.TextBox()
        Me.lbl_txt_premium_contract_num = New System.Windows.Forms.Label()
        Me.txt_premium_contract_num = New System.Windows.Forms.TextBox()
        Me.lbl_txt_premium_premium_rate = New System.Windows.Forms.Label()
        Me.txt_premium_premium_rate = New System.Windows.Forms.TextBox()
        Me.lbl_txt_sale_add_price = New System.Windows.Forms.Label()
        Me.txt_sale_add_price = New System.Windows.Forms.TextBox()
        Me.lbl_txt_sale_main_price1 = New System.Windows.Forms.Label()
        Me.txt_sale_main_price1 = New System.Windows.Forms.TextBox()
        Me.lbl_txt_xzsj = New System.Windows.Forms.Label()
        Me.txt_xzsj = New System.Windows.Forms.TextBox()
        Me.lbl_Txt_hh_fenchengbilv = New System.Windows.Forms.Label()
        Me.Txt_hh_fenchengbilv = New System.Windows.Forms.TextBox()
        Me.lbl_Txt_premium_rate = New System.Windows.Forms.Label()
        Me.Txt_premium_rate = New System.Windows.Forms.TextBox()
        Me.rent_is_include_initial = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.lbl_Cmb_price_change = New System.Windows.Forms.Label()
        Me.Cmb_price_change = New System.Windows.Forms.ComboBox()
        Me.lbl_ComboBox9 = New System.Windows.Forms.Label()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.lbl_ComboBox10 = New System.Windows.Forms.Label()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.lbl_ComboBox15 = New System.Windows.Forms.Label()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdClear = New System.Windows.Forms.Button()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.lbl_deposit = New System.Windows.Forms.Label()
        Me.deposit = New System.Windows.Forms.TextBox()
        Me.lbl_manege_price = New System.Windows.Forms.Label()
        Me.manege_price = New System.Windows.Forms.TextBox()
        Me.TabPageBuyOrRentHouse.SuspendLayout()
        Me.TabPageRentOrBuy.SuspendLayout()
        Me.TabPageBuyHouse.SuspendLayout()
        Me.TabPageChangeHouse1.SuspendLayout()
        Me.TabPageOtherCalc.SuspendLayout()
        Me.gbRentOrBuy.SuspendLayout()
        Me.gbBuy.SuspendLayout()
        Me.gbDebt.SuspendLayout()
        Me.gbChangeHouse.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabPageBuyOrRentHouse
        '
        Me.TabPageBuyOrRentHouse.Controls.Add(Me.TabPageRentOrBuy)
        Me.TabPageBuyOrRentHouse.Controls.Add(Me.TabPageBuyHouse)
        Me.TabPageBuyOrRentHouse.Controls.Add(Me.TabPageChangeHouse1)
        Me.TabPageBuyOrRentHouse.Controls.Add(Me.TabPageOtherCalc)
        Me.TabPageBuyOrRentHouse.Location = New System.Drawing.Point(6, 6)
        Me.TabPageBuyOrRentHouse.Name = "TabPageBuyOrRentHouse"
        Me.TabPageBuyOrRentHouse.Size = New System.Drawing.Size(760, 498)
        Me.TabPageBuyOrRentHouse.TabIndex = 0
        '
        'TabPageRentOrBuy
        '
        Me.TabPageRentOrBuy.Controls.Add(Me.gbRentOrBuy)
        Me.TabPageRentOrBuy.Location = New System.Drawing.Point(4, 22)
        Me.TabPageRentOrBuy.Name = "TabPageRentOrBuy"
        Me.TabPageRentOrBuy.Size = New System.Drawing.Size(752, 472)
        Me.TabPageRentOrBuy.TabIndex = 1
        Me.TabPageRentOrBuy.Text = "租房还是买房"
        Me.TabPageRentOrBuy.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageRentOrBuy.UseVisualStyleBackColor = True
        Me.TabPageRentOrBuy.AutoScroll = True
        '
        'TabPageBuyHouse
        '
        Me.TabPageBuyHouse.Controls.Add(Me.gbBuy)
        Me.TabPageBuyHouse.Controls.Add(Me.gbDebt)
        Me.TabPageBuyHouse.Location = New System.Drawing.Point(4, 22)
        Me.TabPageBuyHouse.Name = "TabPageBuyHouse"
        Me.TabPageBuyHouse.Size = New System.Drawing.Size(752, 472)
        Me.TabPageBuyHouse.TabIndex = 2
        Me.TabPageBuyHouse.Text = "买房"
        Me.TabPageBuyHouse.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageBuyHouse.UseVisualStyleBackColor = True
        Me.TabPageBuyHouse.AutoScroll = True
        '
        'TabPageChangeHouse1
        '
        Me.TabPageChangeHouse1.Controls.Add(Me.gbChangeHouse)
        Me.TabPageChangeHouse1.Location = New System.Drawing.Point(4, 22)
        Me.TabPageChangeHouse1.Name = "TabPageChangeHouse1"
        Me.TabPageChangeHouse1.Size = New System.Drawing.Size(752, 472)
        Me.TabPageChangeHouse1.TabIndex = 3
        Me.TabPageChangeHouse1.Text = "换房"
        Me.TabPageChangeHouse1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageChangeHouse1.UseVisualStyleBackColor = True
        Me.TabPageChangeHouse1.AutoScroll = True
        '
        'TabPageOtherCalc
        '
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_TextBox1)
        Me.TabPageOtherCalc.Controls.Add(Me.TextBox1)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_TextBox2)
        Me.TabPageOtherCalc.Controls.Add(Me.TextBox2)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_TextBox3)
        Me.TabPageOtherCalc.Controls.Add(Me.TextBox3)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_TextBox4)
        Me.TabPageOtherCalc.Controls.Add(Me.TextBox4)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_TextBox5)
        Me.TabPageOtherCalc.Controls.Add(Me.TextBox5)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_TextBox6)
        Me.TabPageOtherCalc.Controls.Add(Me.TextBox6)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_TextBox7)
        Me.TabPageOtherCalc.Controls.Add(Me.TextBox7)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_TextBox8)
        Me.TabPageOtherCalc.Controls.Add(Me.TextBox8)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_TextBox9)
        Me.TabPageOtherCalc.Controls.Add(Me.TextBox9)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_TextBox10)
        Me.TabPageOtherCalc.Controls.Add(Me.TextBox10)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_TextBox47)
        Me.TabPageOtherCalc.Controls.Add(Me.TextBox47)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_TextBox48)
        Me.TabPageOtherCalc.Controls.Add(Me.TextBox48)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_TextBox49)
        Me.TabPageOtherCalc.Controls.Add(Me.TextBox49)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_TextBox50)
        Me.TabPageOtherCalc.Controls.Add(Me.TextBox50)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_TextBox51)
        Me.TabPageOtherCalc.Controls.Add(Me.TextBox51)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_TextBox52)
        Me.TabPageOtherCalc.Controls.Add(Me.TextBox52)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_for_rent_total_fee)
        Me.TabPageOtherCalc.Controls.Add(Me.for_rent_total_fee)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_a_avg_rent_fee)
        Me.TabPageOtherCalc.Controls.Add(Me.a_avg_rent_fee)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_a_house_price)
        Me.TabPageOtherCalc.Controls.Add(Me.a_house_price)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_a_pay_first_ratio)
        Me.TabPageOtherCalc.Controls.Add(Me.a_pay_first_ratio)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_a_loan_amount)
        Me.TabPageOtherCalc.Controls.Add(Me.a_loan_amount)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_a_loan_rate)
        Me.TabPageOtherCalc.Controls.Add(Me.a_loan_rate)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_a_loan_year)
        Me.TabPageOtherCalc.Controls.Add(Me.a_loan_year)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_a_earn_cost_profit)
        Me.TabPageOtherCalc.Controls.Add(Me.a_earn_cost_profit)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_a_month_profit)
        Me.TabPageOtherCalc.Controls.Add(Me.a_month_profit)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_a_result)
        Me.TabPageOtherCalc.Controls.Add(Me.a_result)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_a_month_rent)
        Me.TabPageOtherCalc.Controls.Add(Me.a_month_rent)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_rent_increase_rate)
        Me.TabPageOtherCalc.Controls.Add(Me.rent_increase_rate)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_rent_year_c)
        Me.TabPageOtherCalc.Controls.Add(Me.rent_year_c)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_buy_house_price)
        Me.TabPageOtherCalc.Controls.Add(Me.buy_house_price)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_b_loan_ratio)
        Me.TabPageOtherCalc.Controls.Add(Me.b_loan_ratio)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_b_loan_rate)
        Me.TabPageOtherCalc.Controls.Add(Me.b_loan_rate)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_month_loss_ratio)
        Me.TabPageOtherCalc.Controls.Add(Me.month_loss_ratio)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_b_first_pay)
        Me.TabPageOtherCalc.Controls.Add(Me.b_first_pay)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_b_month_loss)
        Me.TabPageOtherCalc.Controls.Add(Me.b_month_loss)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_b_loan_amount)
        Me.TabPageOtherCalc.Controls.Add(Me.b_loan_amount)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_b_house_cost)
        Me.TabPageOtherCalc.Controls.Add(Me.b_house_cost)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_b_total_cost)
        Me.TabPageOtherCalc.Controls.Add(Me.b_total_cost)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_b_month_pay)
        Me.TabPageOtherCalc.Controls.Add(Me.b_month_pay)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_pay_accumulation_fund)
        Me.TabPageOtherCalc.Controls.Add(Me.pay_accumulation_fund)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_b_total_interest)
        Me.TabPageOtherCalc.Controls.Add(Me.b_total_interest)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_b_sell_profit)
        Me.TabPageOtherCalc.Controls.Add(Me.b_sell_profit)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_b_sell_price)
        Me.TabPageOtherCalc.Controls.Add(Me.b_sell_price)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_b_buy_result)
        Me.TabPageOtherCalc.Controls.Add(Me.b_buy_result)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_b_serve_fee)
        Me.TabPageOtherCalc.Controls.Add(Me.b_serve_fee)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_build_area)
        Me.TabPageOtherCalc.Controls.Add(Me.build_area)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_serve_price_ratio)
        Me.TabPageOtherCalc.Controls.Add(Me.serve_price_ratio)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_b_month_total)
        Me.TabPageOtherCalc.Controls.Add(Me.b_month_total)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_b_debt_result)
        Me.TabPageOtherCalc.Controls.Add(Me.b_debt_result)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_b_pay_debt_type)
        Me.TabPageOtherCalc.Controls.Add(Me.b_pay_debt_type)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_b_h_total_a_amt)
        Me.TabPageOtherCalc.Controls.Add(Me.b_h_total_a_amt)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_b_name_a_amt)
        Me.TabPageOtherCalc.Controls.Add(Me.b_name_a_amt)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_middle_relationship_amt)
        Me.TabPageOtherCalc.Controls.Add(Me.middle_relationship_amt)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_b_down_pmt_amt)
        Me.TabPageOtherCalc.Controls.Add(Me.b_down_pmt_amt)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_b_closing_costs_amt)
        Me.TabPageOtherCalc.Controls.Add(Me.b_closing_costs_amt)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_b_moving_amt)
        Me.TabPageOtherCalc.Controls.Add(Me.b_moving_amt)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_b_renovation_amt)
        Me.TabPageOtherCalc.Controls.Add(Me.b_renovation_amt)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_lowest_price_amt)
        Me.TabPageOtherCalc.Controls.Add(Me.lowest_price_amt)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_highest_price_amt)
        Me.TabPageOtherCalc.Controls.Add(Me.highest_price_amt)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_c_interest)
        Me.TabPageOtherCalc.Controls.Add(Me.c_interest)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_c_invest_amount)
        Me.TabPageOtherCalc.Controls.Add(Me.c_invest_amount)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_build_object_code)
        Me.TabPageOtherCalc.Controls.Add(Me.build_object_code)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_pay_bank_interest_percent)
        Me.TabPageOtherCalc.Controls.Add(Me.pay_bank_interest_percent)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_c_total)
        Me.TabPageOtherCalc.Controls.Add(Me.c_total)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_c_invest_rate)
        Me.TabPageOtherCalc.Controls.Add(Me.c_invest_rate)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_c_year_amount)
        Me.TabPageOtherCalc.Controls.Add(Me.c_year_amount)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_c_year_ratio)
        Me.TabPageOtherCalc.Controls.Add(Me.c_year_ratio)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_c_profit)
        Me.TabPageOtherCalc.Controls.Add(Me.c_profit)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_main_rent_head)
        Me.TabPageOtherCalc.Controls.Add(Me.main_rent_head)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_object_modify_percent)
        Me.TabPageOtherCalc.Controls.Add(Me.object_modify_percent)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_c_cost)
        Me.TabPageOtherCalc.Controls.Add(Me.c_cost)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_c_net)
        Me.TabPageOtherCalc.Controls.Add(Me.c_net)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_c_balance)
        Me.TabPageOtherCalc.Controls.Add(Me.c_balance)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_c_base_amount)
        Me.TabPageOtherCalc.Controls.Add(Me.c_base_amount)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_month_rent)
        Me.TabPageOtherCalc.Controls.Add(Me.month_rent)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_c_compare)
        Me.TabPageOtherCalc.Controls.Add(Me.c_compare)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_c_result)
        Me.TabPageOtherCalc.Controls.Add(Me.c_result)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_c_closing_costs)
        Me.TabPageOtherCalc.Controls.Add(Me.c_closing_costs)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_c_r_e_tax)
        Me.TabPageOtherCalc.Controls.Add(Me.c_r_e_tax)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_c_homeowners_ins)
        Me.TabPageOtherCalc.Controls.Add(Me.c_homeowners_ins)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_c_estimate_monthly_repairs)
        Me.TabPageOtherCalc.Controls.Add(Me.c_estimate_monthly_repairs)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_c_monthly_mortgage_insurance_allowance)
        Me.TabPageOtherCalc.Controls.Add(Me.c_monthly_mortgage_insurance_allowance)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_c_expected_monthly_rate_of_appreciation)
        Me.TabPageOtherCalc.Controls.Add(Me.c_expected_monthly_rate_of_appreciation)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_c_rent_used)
        Me.TabPageOtherCalc.Controls.Add(Me.c_rent_used)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_c_expected_monthly_rate_of_return_on_investments)
        Me.TabPageOtherCalc.Controls.Add(Me.c_expected_monthly_rate_of_return_on_investments)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_monthly_difference_amt)
        Me.TabPageOtherCalc.Controls.Add(Me.monthly_difference_amt)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_txt_bh)
        Me.TabPageOtherCalc.Controls.Add(Me.txt_bh)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_txt_buildings_name)
        Me.TabPageOtherCalc.Controls.Add(Me.txt_buildings_name)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_txt_buy_land_area)
        Me.TabPageOtherCalc.Controls.Add(Me.txt_buy_land_area)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_txt_buy_man)
        Me.TabPageOtherCalc.Controls.Add(Me.txt_buy_man)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_txt_buy_owner_name)
        Me.TabPageOtherCalc.Controls.Add(Me.txt_buy_owner_name)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_txt_buyer)
        Me.TabPageOtherCalc.Controls.Add(Me.txt_buyer)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_txt_delegate_ny)
        Me.TabPageOtherCalc.Controls.Add(Me.txt_delegate_ny)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_txt_fksj)
        Me.TabPageOtherCalc.Controls.Add(Me.txt_fksj)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_txt_hh_chengjiao_price)
        Me.TabPageOtherCalc.Controls.Add(Me.txt_hh_chengjiao_price)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_txt_hh_chengjiao_rate)
        Me.TabPageOtherCalc.Controls.Add(Me.txt_hh_chengjiao_rate)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_txt_hh_man)
        Me.TabPageOtherCalc.Controls.Add(Me.txt_hh_man)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_txt_house_code)
        Me.TabPageOtherCalc.Controls.Add(Me.txt_house_code)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_txt_premium_contract_num)
        Me.TabPageOtherCalc.Controls.Add(Me.txt_premium_contract_num)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_txt_premium_premium_rate)
        Me.TabPageOtherCalc.Controls.Add(Me.txt_premium_premium_rate)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_txt_sale_add_price)
        Me.TabPageOtherCalc.Controls.Add(Me.txt_sale_add_price)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_txt_sale_main_price1)
        Me.TabPageOtherCalc.Controls.Add(Me.txt_sale_main_price1)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_txt_xzsj)
        Me.TabPageOtherCalc.Controls.Add(Me.txt_xzsj)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_Txt_hh_fenchengbilv)
        Me.TabPageOtherCalc.Controls.Add(Me.Txt_hh_fenchengbilv)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_Txt_premium_rate)
        Me.TabPageOtherCalc.Controls.Add(Me.Txt_premium_rate)
        Me.TabPageOtherCalc.Controls.Add(Me.rent_is_include_initial)
        Me.TabPageOtherCalc.Controls.Add(Me.CheckBox6)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_Cmb_price_change)
        Me.TabPageOtherCalc.Controls.Add(Me.Cmb_price_change)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_ComboBox9)
        Me.TabPageOtherCalc.Controls.Add(Me.ComboBox9)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_ComboBox10)
        Me.TabPageOtherCalc.Controls.Add(Me.ComboBox10)
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_ComboBox15)
        Me.TabPageOtherCalc.Controls.Add(Me.ComboBox15)
        Me.TabPageOtherCalc.Location = New System.Drawing.Point(4, 22)
        Me.TabPageOtherCalc.Name = "TabPageOtherCalc"
        Me.TabPageOtherCalc.Size = New System.Drawing.Size(752, 472)
        Me.TabPageOtherCalc.TabIndex = 4
        Me.TabPageOtherCalc.Text = "其他计算"
        Me.TabPageOtherCalc.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageOtherCalc.UseVisualStyleBackColor = True
        Me.TabPageOtherCalc.AutoScroll = True
        '
        'gbRentOrBuy
        '
        Me.gbRentOrBuy.Controls.Add(Me.Label7)
        Me.gbRentOrBuy.Controls.Add(Me.txtMonthAmt)
        Me.gbRentOrBuy.Controls.Add(Me.Label2)
        Me.gbRentOrBuy.Controls.Add(Me.txtIncreaseRateYear)
        Me.gbRentOrBuy.Controls.Add(Me.LabelSubject)
        Me.gbRentOrBuy.Controls.Add(Me.txtYearRequired)
        Me.gbRentOrBuy.Controls.Add(Me.Label3)
        Me.gbRentOrBuy.Controls.Add(Me.txtTotalRentFee)
        Me.gbRentOrBuy.Controls.Add(Me.Label4)
        Me.gbRentOrBuy.Controls.Add(Me.txtYearAverageAmt)
        Me.gbRentOrBuy.Controls.Add(Me.Label5)
        Me.gbRentOrBuy.Controls.Add(Me.txtFuturePrice)
        Me.gbRentOrBuy.Controls.Add(Me.Label26)
        Me.gbRentOrBuy.Controls.Add(Me.txtAnnualAmt)
        Me.gbRentOrBuy.Controls.Add(Me.Label27)
        Me.gbRentOrBuy.Controls.Add(Me.txtPaymentYear)
        Me.gbRentOrBuy.Controls.Add(Me.Label29)
        Me.gbRentOrBuy.Controls.Add(Me.txtDebtRate)
        Me.gbRentOrBuy.Controls.Add(Me.Label30)
        Me.gbRentOrBuy.Controls.Add(Me.txtDebtAmt)
        Me.gbRentOrBuy.Controls.Add(Me.Label31)
        Me.gbRentOrBuy.Controls.Add(Me.txtFirstRate)
        Me.gbRentOrBuy.Controls.Add(Me.Label19)
        Me.gbRentOrBuy.Controls.Add(Me.txtRentorbuyResult)
        Me.gbRentOrBuy.Controls.Add(Me.Label8)
        Me.gbRentOrBuy.Controls.Add(Me.NumericUpDown1)
        Me.gbRentOrBuy.Controls.Add(Me.Label10)
        Me.gbRentOrBuy.Controls.Add(Me.NumericUpDown2)
        Me.gbRentOrBuy.Controls.Add(Me.Label12)
        Me.gbRentOrBuy.Controls.Add(Me.NumericUpDown3)
        Me.gbRentOrBuy.Controls.Add(Me.Label14)
        Me.gbRentOrBuy.Controls.Add(Me.ComboBox1)
        Me.gbRentOrBuy.Controls.Add(Me.CheckBox1)
        Me.gbRentOrBuy.Controls.Add(Me.CheckBox2)
        Me.gbRentOrBuy.Controls.Add(Me.Label15)
        Me.gbRentOrBuy.Controls.Add(Me.TextBox11)
        Me.gbRentOrBuy.Controls.Add(Me.Label16)
        Me.gbRentOrBuy.Controls.Add(Me.TextBox12)
        Me.gbRentOrBuy.Controls.Add(Me.Label17)
        Me.gbRentOrBuy.Controls.Add(Me.TextBox13)
        Me.gbRentOrBuy.Controls.Add(Me.Label18)
        Me.gbRentOrBuy.Controls.Add(Me.TextBox14)
        Me.gbRentOrBuy.Controls.Add(Me.Label20)
        Me.gbRentOrBuy.Controls.Add(Me.TextBox15)
        Me.gbRentOrBuy.Controls.Add(Me.Label21)
        Me.gbRentOrBuy.Controls.Add(Me.TextBox16)
        Me.gbRentOrBuy.Controls.Add(Me.Label28)
        Me.gbRentOrBuy.Controls.Add(Me.TextBox17)
        Me.gbRentOrBuy.Controls.Add(Me.Label32)
        Me.gbRentOrBuy.Controls.Add(Me.TextBox18)
        Me.gbRentOrBuy.Controls.Add(Me.Label33)
        Me.gbRentOrBuy.Controls.Add(Me.TextBox19)
        Me.gbRentOrBuy.Controls.Add(Me.Label34)
        Me.gbRentOrBuy.Controls.Add(Me.TextBox20)
        Me.gbRentOrBuy.Controls.Add(Me.Label35)
        Me.gbRentOrBuy.Controls.Add(Me.TextBox21)
        Me.gbRentOrBuy.Controls.Add(Me.Label36)
        Me.gbRentOrBuy.Controls.Add(Me.TextBox22)
        Me.gbRentOrBuy.Controls.Add(Me.Label37)
        Me.gbRentOrBuy.Controls.Add(Me.TextBox23)
        Me.gbRentOrBuy.Controls.Add(Me.Label38)
        Me.gbRentOrBuy.Controls.Add(Me.TextBox24)
        Me.gbRentOrBuy.Controls.Add(Me.Label39)
        Me.gbRentOrBuy.Controls.Add(Me.TextBox25)
        Me.gbRentOrBuy.Controls.Add(Me.Label40)
        Me.gbRentOrBuy.Controls.Add(Me.TextBox26)
        Me.gbRentOrBuy.Controls.Add(Me.Label41)
        Me.gbRentOrBuy.Controls.Add(Me.TextBox27)
        Me.gbRentOrBuy.Controls.Add(Me.Label42)
        Me.gbRentOrBuy.Controls.Add(Me.TextBox28)
        Me.gbRentOrBuy.Location = New System.Drawing.Point(4, 4)
        Me.gbRentOrBuy.Name = "gbRentOrBuy"
        Me.gbRentOrBuy.Size = New System.Drawing.Size(740, 460)
        Me.gbRentOrBuy.TabIndex = 5
        Me.gbRentOrBuy.Text = "租房还是买房"
        '
        'gbBuy
        '
        Me.gbBuy.Controls.Add(Me.Label61)
        Me.gbBuy.Controls.Add(Me.txtDepositRate)
        Me.gbBuy.Controls.Add(Me.Label62)
        Me.gbBuy.Controls.Add(Me.txtMonthAmtRequired)
        Me.gbBuy.Controls.Add(Me.Label63)
        Me.gbBuy.Controls.Add(Me.txtOwnAmt)
        Me.gbBuy.Controls.Add(Me.Label64)
        Me.gbBuy.Controls.Add(Me.txtDebtYearRate)
        Me.gbBuy.Controls.Add(Me.Label65)
        Me.gbBuy.Controls.Add(Me.txtBuyDebtAmt)
        Me.gbBuy.Controls.Add(Me.Label66)
        Me.gbBuy.Controls.Add(Me.txtFirstPayRate)
        Me.gbBuy.Controls.Add(Me.Label68)
        Me.gbBuy.Controls.Add(Me.txtPresentTotalPrice)
        Me.gbBuy.Controls.Add(Me.Label69)
        Me.gbBuy.Controls.Add(Me.txtPresentAmt)
        Me.gbBuy.Controls.Add(Me.Label70)
        Me.gbBuy.Controls.Add(Me.txtIncreaseNum)
        Me.gbBuy.Controls.Add(Me.Label71)
        Me.gbBuy.Controls.Add(Me.txtIncreaseRateHouse)
        Me.gbBuy.Controls.Add(Me.Label72)
        Me.gbBuy.Controls.Add(Me.txtBuyYear)
        Me.gbBuy.Controls.Add(Me.Label73)
        Me.gbBuy.Controls.Add(Me.txtHouseAmt)
        Me.gbBuy.Controls.Add(Me.Label74)
        Me.gbBuy.Controls.Add(Me.txtCarPlaceAmt)
        Me.gbBuy.Controls.Add(Me.Label75)
        Me.gbBuy.Controls.Add(Me.txtPrecentHouseAmt)
        Me.gbBuy.Controls.Add(Me.Label76)
        Me.gbBuy.Controls.Add(Me.txtPerSquare)
        Me.gbBuy.Controls.Add(Me.Label77)
        Me.gbBuy.Controls.Add(Me.txtFamilyMember)
        Me.gbBuy.Controls.Add(Me.Label78)
        Me.gbBuy.Controls.Add(Me.txtPresentCarPlaceAmt)
        Me.gbBuy.Controls.Add(Me.Label67)
        Me.gbBuy.Controls.Add(Me.txtBuyResult)
        Me.gbBuy.Controls.Add(Me.cbCarPlaceInDebt)
        Me.gbBuy.Controls.Add(Me.Label43)
        Me.gbBuy.Controls.Add(Me.TextBox29)
        Me.gbBuy.Controls.Add(Me.Label44)
        Me.gbBuy.Controls.Add(Me.TextBox30)
        Me.gbBuy.Controls.Add(Me.Label45)
        Me.gbBuy.Controls.Add(Me.TextBox31)
        Me.gbBuy.Controls.Add(Me.Label46)
        Me.gbBuy.Controls.Add(Me.TextBox32)
        Me.gbBuy.Controls.Add(Me.Label47)
        Me.gbBuy.Controls.Add(Me.TextBox33)
        Me.gbBuy.Controls.Add(Me.Label48)
        Me.gbBuy.Controls.Add(Me.TextBox34)
        Me.gbBuy.Controls.Add(Me.Label49)
        Me.gbBuy.Controls.Add(Me.TextBox35)
        Me.gbBuy.Controls.Add(Me.Label50)
        Me.gbBuy.Controls.Add(Me.TextBox36)
        Me.gbBuy.Controls.Add(Me.Label51)
        Me.gbBuy.Controls.Add(Me.TextBox37)
        Me.gbBuy.Controls.Add(Me.Label52)
        Me.gbBuy.Controls.Add(Me.TextBox38)
        Me.gbBuy.Controls.Add(Me.Label53)
        Me.gbBuy.Controls.Add(Me.TextBox39)
        Me.gbBuy.Controls.Add(Me.Label54)
        Me.gbBuy.Controls.Add(Me.TextBox40)
        Me.gbBuy.Controls.Add(Me.Label55)
        Me.gbBuy.Controls.Add(Me.TextBox41)
        Me.gbBuy.Controls.Add(Me.Label56)
        Me.gbBuy.Controls.Add(Me.TextBox42)
        Me.gbBuy.Controls.Add(Me.Label57)
        Me.gbBuy.Controls.Add(Me.TextBox43)
        Me.gbBuy.Controls.Add(Me.Label58)
        Me.gbBuy.Controls.Add(Me.TextBox44)
        Me.gbBuy.Controls.Add(Me.Label59)
        Me.gbBuy.Controls.Add(Me.TextBox45)
        Me.gbBuy.Controls.Add(Me.Label60)
        Me.gbBuy.Controls.Add(Me.TextBox46)
        Me.gbBuy.Location = New System.Drawing.Point(4, 4)
        Me.gbBuy.Name = "gbBuy"
        Me.gbBuy.Size = New System.Drawing.Size(740, 360)
        Me.gbBuy.TabIndex = 6
        Me.gbBuy.Text = "买房"
        '
        'gbDebt
        '
        Me.gbDebt.Controls.Add(Me.Label79)
        Me.gbDebt.Controls.Add(Me.txtBuyPaymentYear)
        Me.gbDebt.Controls.Add(Me.Label80)
        Me.gbDebt.Controls.Add(Me.txtMonthPayInterest)
        Me.gbDebt.Controls.Add(Me.Label81)
        Me.gbDebt.Controls.Add(Me.txtBuyDebtResult)
        Me.gbDebt.Controls.Add(Me.Label82)
        Me.gbDebt.Controls.Add(Me.txtMonthPaymentAmt)
        Me.gbDebt.Controls.Add(Me.Label83)
        Me.gbDebt.Controls.Add(Me.txtChangeResult)
        Me.gbDebt.Location = New System.Drawing.Point(4, 368)
        Me.gbDebt.Name = "gbDebt"
        Me.gbDebt.Size = New System.Drawing.Size(740, 96)
        Me.gbDebt.TabIndex = 7
        Me.gbDebt.Text = "贷款"
        '
        'gbChangeHouse
        '
        Me.gbChangeHouse.Controls.Add(Me.Label84)
        Me.gbChangeHouse.Controls.Add(Me.txtMonthIncreaseDepositAmt)
        Me.gbChangeHouse.Controls.Add(Me.Label85)
        Me.gbChangeHouse.Controls.Add(Me.txtAnnualPaymentAmt)
        Me.gbChangeHouse.Controls.Add(Me.Label91)
        Me.gbChangeHouse.Controls.Add(Me.txtNewHousePayYear)
        Me.gbChangeHouse.Controls.Add(Me.Label87)
        Me.gbChangeHouse.Controls.Add(Me.txtChangeHouseDebtRate)
        Me.gbChangeHouse.Controls.Add(Me.Label88)
        Me.gbChangeHouse.Controls.Add(Me.txtChangeHouseDebtAmt)
        Me.gbChangeHouse.Controls.Add(Me.Label89)
        Me.gbChangeHouse.Controls.Add(Me.txtChangeHouseOwnAmt)
        Me.gbChangeHouse.Controls.Add(Me.Label90)
        Me.gbChangeHouse.Controls.Add(Me.txtChangeHouseFirstRate)
        Me.gbChangeHouse.Location = New System.Drawing.Point(4, 4)
        Me.gbChangeHouse.Name = "gbChangeHouse"
        Me.gbChangeHouse.Size = New System.Drawing.Size(740, 200)
        Me.gbChangeHouse.TabIndex = 8
        Me.gbChangeHouse.Text = "换房"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 17)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "月租金:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMonthAmt
        '
        Me.txtMonthAmt.Location = New System.Drawing.Point(98, 18)
        Me.txtMonthAmt.Name = "txtMonthAmt"
        Me.txtMonthAmt.Size = New System.Drawing.Size(140, 21)
        Me.txtMonthAmt.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(251, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 17)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "租金年增长率:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIncreaseRateYear
        '
        Me.txtIncreaseRateYear.Location = New System.Drawing.Point(343, 18)
        Me.txtIncreaseRateYear.Name = "txtIncreaseRateYear"
        Me.txtIncreaseRateYear.Size = New System.Drawing.Size(140, 21)
        Me.txtIncreaseRateYear.TabIndex = 12
        '
        'LabelSubject
        '
        Me.LabelSubject.Location = New System.Drawing.Point(496, 21)
        Me.LabelSubject.Name = "LabelSubject"
        Me.LabelSubject.Size = New System.Drawing.Size(90, 17)
        Me.LabelSubject.TabIndex = 13
        Me.LabelSubject.Text = "租房年数:"
        Me.LabelSubject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtYearRequired
        '
        Me.txtYearRequired.Location = New System.Drawing.Point(588, 18)
        Me.txtYearRequired.Name = "txtYearRequired"
        Me.txtYearRequired.Size = New System.Drawing.Size(140, 21)
        Me.txtYearRequired.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 17)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "租金合计:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalRentFee
        '
        Me.txtTotalRentFee.Location = New System.Drawing.Point(98, 45)
        Me.txtTotalRentFee.Name = "txtTotalRentFee"
        Me.txtTotalRentFee.Size = New System.Drawing.Size(140, 21)
        Me.txtTotalRentFee.TabIndex = 16
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(251, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 17)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "年平均租金:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtYearAverageAmt
        '
        Me.txtYearAverageAmt.Location = New System.Drawing.Point(343, 45)
        Me.txtYearAverageAmt.Name = "txtYearAverageAmt"
        Me.txtYearAverageAmt.Size = New System.Drawing.Size(140, 21)
        Me.txtYearAverageAmt.TabIndex = 18
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(496, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 17)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "房屋将来价格:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFuturePrice
        '
        Me.txtFuturePrice.Location = New System.Drawing.Point(588, 45)
        Me.txtFuturePrice.Name = "txtFuturePrice"
        Me.txtFuturePrice.Size = New System.Drawing.Size(140, 21)
        Me.txtFuturePrice.TabIndex = 20
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(6, 75)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(90, 17)
        Me.Label26.TabIndex = 21
        Me.Label26.Text = "每年还款:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAnnualAmt
        '
        Me.txtAnnualAmt.Location = New System.Drawing.Point(98, 72)
        Me.txtAnnualAmt.Name = "txtAnnualAmt"
        Me.txtAnnualAmt.Size = New System.Drawing.Size(140, 21)
        Me.txtAnnualAmt.TabIndex = 22
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(251, 75)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(90, 17)
        Me.Label27.TabIndex = 23
        Me.Label27.Text = "还款年数:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPaymentYear
        '
        Me.txtPaymentYear.Location = New System.Drawing.Point(343, 72)
        Me.txtPaymentYear.Name = "txtPaymentYear"
        Me.txtPaymentYear.Size = New System.Drawing.Size(140, 21)
        Me.txtPaymentYear.TabIndex = 24
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(496, 75)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(90, 17)
        Me.Label29.TabIndex = 25
        Me.Label29.Text = "贷款利率:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDebtRate
        '
        Me.txtDebtRate.Location = New System.Drawing.Point(588, 72)
        Me.txtDebtRate.Name = "txtDebtRate"
        Me.txtDebtRate.Size = New System.Drawing.Size(140, 21)
        Me.txtDebtRate.TabIndex = 26
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(6, 102)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(90, 17)
        Me.Label30.TabIndex = 27
        Me.Label30.Text = "贷款金额:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDebtAmt
        '
        Me.txtDebtAmt.Location = New System.Drawing.Point(98, 99)
        Me.txtDebtAmt.Name = "txtDebtAmt"
        Me.txtDebtAmt.Size = New System.Drawing.Size(140, 21)
        Me.txtDebtAmt.TabIndex = 28
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(251, 102)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(90, 17)
        Me.Label31.TabIndex = 29
        Me.Label31.Text = "首付比例:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFirstRate
        '
        Me.txtFirstRate.Location = New System.Drawing.Point(343, 99)
        Me.txtFirstRate.Name = "txtFirstRate"
        Me.txtFirstRate.Size = New System.Drawing.Size(140, 21)
        Me.txtFirstRate.TabIndex = 30
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(496, 102)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(90, 17)
        Me.Label19.TabIndex = 31
        Me.Label19.Text = "比较结果:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRentorbuyResult
        '
        Me.txtRentorbuyResult.Location = New System.Drawing.Point(588, 99)
        Me.txtRentorbuyResult.Name = "txtRentorbuyResult"
        Me.txtRentorbuyResult.Size = New System.Drawing.Size(140, 21)
        Me.txtRentorbuyResult.TabIndex = 32
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 129)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 17)
        Me.Label8.TabIndex = 33
        Me.Label8.Text = "年数1:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(98, 126)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(140, 21)
        Me.NumericUpDown1.TabIndex = 34
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(251, 129)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 17)
        Me.Label10.TabIndex = 35
        Me.Label10.Text = "年数2:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(343, 126)
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(140, 21)
        Me.NumericUpDown2.TabIndex = 36
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(496, 129)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(90, 17)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "年数3:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New System.Drawing.Point(588, 126)
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(140, 21)
        Me.NumericUpDown3.TabIndex = 38
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(6, 156)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 17)
        Me.Label14.TabIndex = 39
        Me.Label14.Text = "方式:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(98, 153)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(140, 20)
        Me.ComboBox1.TabIndex = 40
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(251, 153)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(100, 17)
        Me.CheckBox1.TabIndex = 41
        Me.CheckBox1.Text = "含首付"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(496, 153)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(100, 17)
        Me.CheckBox2.TabIndex = 42
        Me.CheckBox2.Text = "含利息"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(6, 183)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(90, 17)
        Me.Label15.TabIndex = 43
        Me.Label15.Text = "数值11:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(98, 180)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(140, 21)
        Me.TextBox11.TabIndex = 44
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(251, 183)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(90, 17)
        Me.Label16.TabIndex = 45
        Me.Label16.Text = "数值12:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(343, 180)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(140, 21)
        Me.TextBox12.TabIndex = 46
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(496, 183)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(90, 17)
        Me.Label17.TabIndex = 47
        Me.Label17.Text = "数值13:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(588, 180)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(140, 21)
        Me.TextBox13.TabIndex = 48
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(6, 210)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(90, 17)
        Me.Label18.TabIndex = 49
        Me.Label18.Text = "数值14:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(98, 207)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(140, 21)
        Me.TextBox14.TabIndex = 50
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(251, 210)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(90, 17)
        Me.Label20.TabIndex = 51
        Me.Label20.Text = "数值15:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(343, 207)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(140, 21)
        Me.TextBox15.TabIndex = 52
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(496, 210)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(90, 17)
        Me.Label21.TabIndex = 53
        Me.Label21.Text = "数值16:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(588, 207)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(140, 21)
        Me.TextBox16.TabIndex = 54
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(6, 237)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(90, 17)
        Me.Label28.TabIndex = 55
        Me.Label28.Text = "数值17:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(98, 234)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(140, 21)
        Me.TextBox17.TabIndex = 56
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(251, 237)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(90, 17)
        Me.Label32.TabIndex = 57
        Me.Label32.Text = "数值18:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(343, 234)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(140, 21)
        Me.TextBox18.TabIndex = 58
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(496, 237)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(90, 17)
        Me.Label33.TabIndex = 59
        Me.Label33.Text = "数值19:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(588, 234)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(140, 21)
        Me.TextBox19.TabIndex = 60
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(6, 264)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(90, 17)
        Me.Label34.TabIndex = 61
        Me.Label34.Text = "数值20:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(98, 261)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(140, 21)
        Me.TextBox20.TabIndex = 62
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(251, 264)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(90, 17)
        Me.Label35.TabIndex = 63
        Me.Label35.Text = "数值21:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(343, 261)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(140, 21)
        Me.TextBox21.TabIndex = 64
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(496, 264)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(90, 17)
        Me.Label36.TabIndex = 65
        Me.Label36.Text = "数值22:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(588, 261)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(140, 21)
        Me.TextBox22.TabIndex = 66
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(6, 291)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(90, 17)
        Me.Label37.TabIndex = 67
        Me.Label37.Text = "数值23:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(98, 288)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(140, 21)
        Me.TextBox23.TabIndex = 68
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(251, 291)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(90, 17)
        Me.Label38.TabIndex = 69
        Me.Label38.Text = "数值24:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(343, 288)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(140, 21)
        Me.TextBox24.TabIndex = 70
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(496, 291)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(90, 17)
        Me.Label39.TabIndex = 71
        Me.Label39.Text = "数值25:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(588, 288)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(140, 21)
        Me.TextBox25.TabIndex = 72
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(6, 318)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(90, 17)
        Me.Label40.TabIndex = 73
        Me.Label40.Text = "数值26:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(98, 315)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(140, 21)
        Me.TextBox26.TabIndex = 74
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(251, 318)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(90, 17)
        Me.Label41.TabIndex = 75
        Me.Label41.Text = "数值27:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(343, 315)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(140, 21)
        Me.TextBox27.TabIndex = 76
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(496, 318)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(90, 17)
        Me.Label42.TabIndex = 77
        Me.Label42.Text = "数值28:"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(588, 315)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(140, 21)
        Me.TextBox28.TabIndex = 78
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(6, 21)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(90, 17)
        Me.Label61.TabIndex = 79
        Me.Label61.Text = "存款利率:"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDepositRate
        '
        Me.txtDepositRate.Location = New System.Drawing.Point(98, 18)
        Me.txtDepositRate.Name = "txtDepositRate"
        Me.txtDepositRate.Size = New System.Drawing.Size(140, 21)
        Me.txtDepositRate.TabIndex = 80
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(251, 21)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(90, 17)
        Me.Label62.TabIndex = 81
        Me.Label62.Text = "每月需存:"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMonthAmtRequired
        '
        Me.txtMonthAmtRequired.Location = New System.Drawing.Point(343, 18)
        Me.txtMonthAmtRequired.Name = "txtMonthAmtRequired"
        Me.txtMonthAmtRequired.Size = New System.Drawing.Size(140, 21)
        Me.txtMonthAmtRequired.TabIndex = 82
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(496, 21)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(90, 17)
        Me.Label63.TabIndex = 83
        Me.Label63.Text = "自有资金:"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOwnAmt
        '
        Me.txtOwnAmt.Location = New System.Drawing.Point(588, 18)
        Me.txtOwnAmt.Name = "txtOwnAmt"
        Me.txtOwnAmt.Size = New System.Drawing.Size(140, 21)
        Me.txtOwnAmt.TabIndex = 84
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(6, 48)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(90, 17)
        Me.Label64.TabIndex = 85
        Me.Label64.Text = "贷款年利率:"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDebtYearRate
        '
        Me.txtDebtYearRate.Location = New System.Drawing.Point(98, 45)
        Me.txtDebtYearRate.Name = "txtDebtYearRate"
        Me.txtDebtYearRate.Size = New System.Drawing.Size(140, 21)
        Me.txtDebtYearRate.TabIndex = 86
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(251, 48)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(90, 17)
        Me.Label65.TabIndex = 87
        Me.Label65.Text = "贷款金额:"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBuyDebtAmt
        '
        Me.txtBuyDebtAmt.Location = New System.Drawing.Point(343, 45)
        Me.txtBuyDebtAmt.Name = "txtBuyDebtAmt"
        Me.txtBuyDebtAmt.Size = New System.Drawing.Size(140, 21)
        Me.txtBuyDebtAmt.TabIndex = 88
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(496, 48)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(90, 17)
        Me.Label66.TabIndex = 89
        Me.Label66.Text = "首付比例:"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFirstPayRate
        '
        Me.txtFirstPayRate.Location = New System.Drawing.Point(588, 45)
        Me.txtFirstPayRate.Name = "txtFirstPayRate"
        Me.txtFirstPayRate.Size = New System.Drawing.Size(140, 21)
        Me.txtFirstPayRate.TabIndex = 90
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(6, 75)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(90, 17)
        Me.Label68.TabIndex = 91
        Me.Label68.Text = "现在总价:"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPresentTotalPrice
        '
        Me.txtPresentTotalPrice.Location = New System.Drawing.Point(98, 72)
        Me.txtPresentTotalPrice.Name = "txtPresentTotalPrice"
        Me.txtPresentTotalPrice.Size = New System.Drawing.Size(140, 21)
        Me.txtPresentTotalPrice.TabIndex = 92
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(251, 75)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(90, 17)
        Me.Label69.TabIndex = 93
        Me.Label69.Text = "现在金额:"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPresentAmt
        '
        Me.txtPresentAmt.Location = New System.Drawing.Point(343, 72)
        Me.txtPresentAmt.Name = "txtPresentAmt"
        Me.txtPresentAmt.Size = New System.Drawing.Size(140, 21)
        Me.txtPresentAmt.TabIndex = 94
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(496, 75)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(90, 17)
        Me.Label70.TabIndex = 95
        Me.Label70.Text = "增长次数:"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIncreaseNum
        '
        Me.txtIncreaseNum.Location = New System.Drawing.Point(588, 72)
        Me.txtIncreaseNum.Name = "txtIncreaseNum"
        Me.txtIncreaseNum.Size = New System.Drawing.Size(140, 21)
        Me.txtIncreaseNum.TabIndex = 96
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(6, 102)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(90, 17)
        Me.Label71.TabIndex = 97
        Me.Label71.Text = "房价增长率:"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIncreaseRateHouse
        '
        Me.txtIncreaseRateHouse.Location = New System.Drawing.Point(98, 99)
        Me.txtIncreaseRateHouse.Name = "txtIncreaseRateHouse"
        Me.txtIncreaseRateHouse.Size = New System.Drawing.Size(140, 21)
        Me.txtIncreaseRateHouse.TabIndex = 98
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(251, 102)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(90, 17)
        Me.Label72.TabIndex = 99
        Me.Label72.Text = "买房年数:"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBuyYear
        '
        Me.txtBuyYear.Location = New System.Drawing.Point(343, 99)
        Me.txtBuyYear.Name = "txtBuyYear"
        Me.txtBuyYear.Size = New System.Drawing.Size(140, 21)
        Me.txtBuyYear.TabIndex = 100
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(496, 102)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(90, 17)
        Me.Label73.TabIndex = 101
        Me.Label73.Text = "房款:"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHouseAmt
        '
        Me.txtHouseAmt.Location = New System.Drawing.Point(588, 99)
        Me.txtHouseAmt.Name = "txtHouseAmt"
        Me.txtHouseAmt.Size = New System.Drawing.Size(140, 21)
        Me.txtHouseAmt.TabIndex = 102
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(6, 129)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(90, 17)
        Me.Label74.TabIndex = 103
        Me.Label74.Text = "车位款:"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCarPlaceAmt
        '
        Me.txtCarPlaceAmt.Location = New System.Drawing.Point(98, 126)
        Me.txtCarPlaceAmt.Name = "txtCarPlaceAmt"
        Me.txtCarPlaceAmt.Size = New System.Drawing.Size(140, 21)
        Me.txtCarPlaceAmt.TabIndex = 104
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(251, 129)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(90, 17)
        Me.Label75.TabIndex = 105
        Me.Label75.Text = "现在房价:"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPrecentHouseAmt
        '
        Me.txtPrecentHouseAmt.Location = New System.Drawing.Point(343, 126)
        Me.txtPrecentHouseAmt.Name = "txtPrecentHouseAmt"
        Me.txtPrecentHouseAmt.Size = New System.Drawing.Size(140, 21)
        Me.txtPrecentHouseAmt.TabIndex = 106
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(496, 129)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(90, 17)
        Me.Label76.TabIndex = 107
        Me.Label76.Text = "每平方米:"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPerSquare
        '
        Me.txtPerSquare.Location = New System.Drawing.Point(588, 126)
        Me.txtPerSquare.Name = "txtPerSquare"
        Me.txtPerSquare.Size = New System.Drawing.Size(140, 21)
        Me.txtPerSquare.TabIndex = 108
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(6, 156)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(90, 17)
        Me.Label77.TabIndex = 109
        Me.Label77.Text = "家庭人数:"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFamilyMember
        '
        Me.txtFamilyMember.Location = New System.Drawing.Point(98, 153)
        Me.txtFamilyMember.Name = "txtFamilyMember"
        Me.txtFamilyMember.Size = New System.Drawing.Size(140, 21)
        Me.txtFamilyMember.TabIndex = 110
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(251, 156)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(90, 17)
        Me.Label78.TabIndex = 111
        Me.Label78.Text = "现在车位价:"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPresentCarPlaceAmt
        '
        Me.txtPresentCarPlaceAmt.Location = New System.Drawing.Point(343, 153)
        Me.txtPresentCarPlaceAmt.Name = "txtPresentCarPlaceAmt"
        Me.txtPresentCarPlaceAmt.Size = New System.Drawing.Size(140, 21)
        Me.txtPresentCarPlaceAmt.TabIndex = 112
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(496, 156)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(90, 17)
        Me.Label67.TabIndex = 113
        Me.Label67.Text = "买房结果:"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBuyResult
        '
        Me.txtBuyResult.Location = New System.Drawing.Point(588, 153)
        Me.txtBuyResult.Name = "txtBuyResult"
        Me.txtBuyResult.Size = New System.Drawing.Size(140, 21)
        Me.txtBuyResult.TabIndex = 114
        '
        'cbCarPlaceInDebt
        '
        Me.cbCarPlaceInDebt.Location = New System.Drawing.Point(6, 180)
        Me.cbCarPlaceInDebt.Name = "cbCarPlaceInDebt"
        Me.cbCarPlaceInDebt.Size = New System.Drawing.Size(120, 17)
        Me.cbCarPlaceInDebt.TabIndex = 115
        Me.cbCarPlaceInDebt.Text = "车位计入贷款"
        Me.cbCarPlaceInDebt.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(251, 183)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(90, 17)
        Me.Label43.TabIndex = 116
        Me.Label43.Text = "数值29:"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(343, 180)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(140, 21)
        Me.TextBox29.TabIndex = 117
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(496, 183)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(90, 17)
        Me.Label44.TabIndex = 118
        Me.Label44.Text = "数值30:"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(588, 180)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(140, 21)
        Me.TextBox30.TabIndex = 119
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(6, 210)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(90, 17)
        Me.Label45.TabIndex = 120
        Me.Label45.Text = "数值31:"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(98, 207)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(140, 21)
        Me.TextBox31.TabIndex = 121
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(251, 210)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(90, 17)
        Me.Label46.TabIndex = 122
        Me.Label46.Text = "数值32:"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(343, 207)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(140, 21)
        Me.TextBox32.TabIndex = 123
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(496, 210)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(90, 17)
        Me.Label47.TabIndex = 124
        Me.Label47.Text = "数值33:"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(588, 207)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(140, 21)
        Me.TextBox33.TabIndex = 125
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(6, 237)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(90, 17)
        Me.Label48.TabIndex = 126
        Me.Label48.Text = "数值34:"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(98, 234)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(140, 21)
        Me.TextBox34.TabIndex = 127
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(251, 237)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(90, 17)
        Me.Label49.TabIndex = 128
        Me.Label49.Text = "数值35:"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(343, 234)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(140, 21)
        Me.TextBox35.TabIndex = 129
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(496, 237)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(90, 17)
        Me.Label50.TabIndex = 130
        Me.Label50.Text = "数值36:"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(588, 234)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(140, 21)
        Me.TextBox36.TabIndex = 131
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(6, 264)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(90, 17)
        Me.Label51.TabIndex = 132
        Me.Label51.Text = "数值37:"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(98, 261)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(140, 21)
        Me.TextBox37.TabIndex = 133
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(251, 264)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(90, 17)
        Me.Label52.TabIndex = 134
        Me.Label52.Text = "数值38:"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(343, 261)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(140, 21)
        Me.TextBox38.TabIndex = 135
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(496, 264)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(90, 17)
        Me.Label53.TabIndex = 136
        Me.Label53.Text = "数值39:"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(588, 261)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(140, 21)
        Me.TextBox39.TabIndex = 137
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(6, 291)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(90, 17)
        Me.Label54.TabIndex = 138
        Me.Label54.Text = "数值40:"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox40
        '
        Me.TextBox40.Location = New System.Drawing.Point(98, 288)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(140, 21)
        Me.TextBox40.TabIndex = 139
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(251, 291)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(90, 17)
        Me.Label55.TabIndex = 140
        Me.Label55.Text = "数值41:"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(343, 288)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(140, 21)
        Me.TextBox41.TabIndex = 141
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(496, 291)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(90, 17)
        Me.Label56.TabIndex = 142
        Me.Label56.Text = "数值42:"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(588, 288)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(140, 21)
        Me.TextBox42.TabIndex = 143
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(6, 318)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(90, 17)
        Me.Label57.TabIndex = 144
        Me.Label57.Text = "数值43:"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(98, 315)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(140, 21)
        Me.TextBox43.TabIndex = 145
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(251, 318)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(90, 17)
        Me.Label58.TabIndex = 146
        Me.Label58.Text = "数值44:"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox44
        '
        Me.TextBox44.Location = New System.Drawing.Point(343, 315)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(140, 21)
        Me.TextBox44.TabIndex = 147
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(496, 318)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(90, 17)
        Me.Label59.TabIndex = 148
        Me.Label59.Text = "数值45:"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(588, 315)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(140, 21)
        Me.TextBox45.TabIndex = 149
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(6, 345)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(90, 17)
        Me.Label60.TabIndex = 150
        Me.Label60.Text = "数值46:"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox46
        '
        Me.TextBox46.Location = New System.Drawing.Point(98, 342)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(140, 21)
        Me.TextBox46.TabIndex = 151
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(6, 21)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(90, 17)
        Me.Label79.TabIndex = 152
        Me.Label79.Text = "还款年数:"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBuyPaymentYear
        '
        Me.txtBuyPaymentYear.Location = New System.Drawing.Point(98, 18)
        Me.txtBuyPaymentYear.Name = "txtBuyPaymentYear"
        Me.txtBuyPaymentYear.Size = New System.Drawing.Size(140, 21)
        Me.txtBuyPaymentYear.TabIndex = 153
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(251, 21)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(90, 17)
        Me.Label80.TabIndex = 154
        Me.Label80.Text = "月付利息:"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMonthPayInterest
        '
        Me.txtMonthPayInterest.Location = New System.Drawing.Point(343, 18)
        Me.txtMonthPayInterest.Name = "txtMonthPayInterest"
        Me.txtMonthPayInterest.Size = New System.Drawing.Size(140, 21)
        Me.txtMonthPayInterest.TabIndex = 155
        '
        'Label81
        '
        Me.Label81.Location = New System.Drawing.Point(496, 21)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(90, 17)
        Me.Label81.TabIndex = 156
        Me.Label81.Text = "贷款结果:"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBuyDebtResult
        '
        Me.txtBuyDebtResult.Location = New System.Drawing.Point(588, 18)
        Me.txtBuyDebtResult.Name = "txtBuyDebtResult"
        Me.txtBuyDebtResult.Size = New System.Drawing.Size(140, 21)
        Me.txtBuyDebtResult.TabIndex = 157
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(6, 48)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(90, 17)
        Me.Label82.TabIndex = 158
        Me.Label82.Text = "月还款额:"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMonthPaymentAmt
        '
        Me.txtMonthPaymentAmt.Location = New System.Drawing.Point(98, 45)
        Me.txtMonthPaymentAmt.Name = "txtMonthPaymentAmt"
        Me.txtMonthPaymentAmt.Size = New System.Drawing.Size(140, 21)
        Me.txtMonthPaymentAmt.TabIndex = 159
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(251, 48)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(90, 17)
        Me.Label83.TabIndex = 160
        Me.Label83.Text = "换房结果:"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtChangeResult
        '
        Me.txtChangeResult.Location = New System.Drawing.Point(343, 45)
        Me.txtChangeResult.Name = "txtChangeResult"
        Me.txtChangeResult.Size = New System.Drawing.Size(140, 21)
        Me.txtChangeResult.TabIndex = 161
        '
        'Label84
        '
        Me.Label84.Location = New System.Drawing.Point(6, 21)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(90, 17)
        Me.Label84.TabIndex = 162
        Me.Label84.Text = "每月增存:"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMonthIncreaseDepositAmt
        '
        Me.txtMonthIncreaseDepositAmt.Location = New System.Drawing.Point(98, 18)
        Me.txtMonthIncreaseDepositAmt.Name = "txtMonthIncreaseDepositAmt"
        Me.txtMonthIncreaseDepositAmt.Size = New System.Drawing.Size(140, 21)
        Me.txtMonthIncreaseDepositAmt.TabIndex = 163
        '
        'Label85
        '
        Me.Label85.Location = New System.Drawing.Point(251, 21)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(90, 17)
        Me.Label85.TabIndex = 164
        Me.Label85.Text = "每年还款:"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAnnualPaymentAmt
        '
        Me.txtAnnualPaymentAmt.Location = New System.Drawing.Point(343, 18)
        Me.txtAnnualPaymentAmt.Name = "txtAnnualPaymentAmt"
        Me.txtAnnualPaymentAmt.Size = New System.Drawing.Size(140, 21)
        Me.txtAnnualPaymentAmt.TabIndex = 165
        '
        'Label91
        '
        Me.Label91.Location = New System.Drawing.Point(496, 21)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(90, 17)
        Me.Label91.TabIndex = 166
        Me.Label91.Text = "新房还款年数:"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNewHousePayYear
        '
        Me.txtNewHousePayYear.Location = New System.Drawing.Point(588, 18)
        Me.txtNewHousePayYear.Name = "txtNewHousePayYear"
        Me.txtNewHousePayYear.Size = New System.Drawing.Size(140, 21)
        Me.txtNewHousePayYear.TabIndex = 167
        '
        'Label87
        '
        Me.Label87.Location = New System.Drawing.Point(6, 48)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(90, 17)
        Me.Label87.TabIndex = 168
        Me.Label87.Text = "贷款利率:"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtChangeHouseDebtRate
        '
        Me.txtChangeHouseDebtRate.Location = New System.Drawing.Point(98, 45)
        Me.txtChangeHouseDebtRate.Name = "txtChangeHouseDebtRate"
        Me.txtChangeHouseDebtRate.Size = New System.Drawing.Size(140, 21)
        Me.txtChangeHouseDebtRate.TabIndex = 169
        '
        'Label88
        '
        Me.Label88.Location = New System.Drawing.Point(251, 48)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(90, 17)
        Me.Label88.TabIndex = 170
        Me.Label88.Text = "贷款金额:"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtChangeHouseDebtAmt
        '
        Me.txtChangeHouseDebtAmt.Location = New System.Drawing.Point(343, 45)
        Me.txtChangeHouseDebtAmt.Name = "txtChangeHouseDebtAmt"
        Me.txtChangeHouseDebtAmt.Size = New System.Drawing.Size(140, 21)
        Me.txtChangeHouseDebtAmt.TabIndex = 171
        '
        'Label89
        '
        Me.Label89.Location = New System.Drawing.Point(496, 48)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(90, 17)
        Me.Label89.TabIndex = 172
        Me.Label89.Text = "自有资金:"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtChangeHouseOwnAmt
        '
        Me.txtChangeHouseOwnAmt.Location = New System.Drawing.Point(588, 45)
        Me.txtChangeHouseOwnAmt.Name = "txtChangeHouseOwnAmt"
        Me.txtChangeHouseOwnAmt.Size = New System.Drawing.Size(140, 21)
        Me.txtChangeHouseOwnAmt.TabIndex = 173
        '
        'Label90
        '
        Me.Label90.Location = New System.Drawing.Point(6, 75)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(90, 17)
        Me.Label90.TabIndex = 174
        Me.Label90.Text = "首付比例:"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtChangeHouseFirstRate
        '
        Me.txtChangeHouseFirstRate.Location = New System.Drawing.Point(98, 72)
        Me.txtChangeHouseFirstRate.Name = "txtChangeHouseFirstRate"
        Me.txtChangeHouseFirstRate.Size = New System.Drawing.Size(140, 21)
        Me.txtChangeHouseFirstRate.TabIndex = 175
        '
        'lbl_TextBox1
        '
        Me.lbl_TextBox1.Location = New System.Drawing.Point(6, 9)
        Me.lbl_TextBox1.Name = "lbl_TextBox1"
        Me.lbl_TextBox1.Size = New System.Drawing.Size(90, 17)
        Me.lbl_TextBox1.TabIndex = 176
        Me.lbl_TextBox1.Text = "TextBox1:"
        Me.lbl_TextBox1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(98, 6)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(140, 21)
        Me.TextBox1.TabIndex = 177
        '
        'lbl_TextBox2
        '
        Me.lbl_TextBox2.Location = New System.Drawing.Point(251, 9)
        Me.lbl_TextBox2.Name = "lbl_TextBox2"
        Me.lbl_TextBox2.Size = New System.Drawing.Size(90, 17)
        Me.lbl_TextBox2.TabIndex = 178
        Me.lbl_TextBox2.Text = "TextBox2:"
        Me.lbl_TextBox2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(343, 6)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(140, 21)
        Me.TextBox2.TabIndex = 179
        '
        'lbl_TextBox3
        '
        Me.lbl_TextBox3.Location = New System.Drawing.Point(496, 9)
        Me.lbl_TextBox3.Name = "lbl_TextBox3"
        Me.lbl_TextBox3.Size = New System.Drawing.Size(90, 17)
        Me.lbl_TextBox3.TabIndex = 180
        Me.lbl_TextBox3.Text = "TextBox3:"
        Me.lbl_TextBox3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(588, 6)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(140, 21)
        Me.TextBox3.TabIndex = 181
        '
        'lbl_TextBox4
        '
        Me.lbl_TextBox4.Location = New System.Drawing.Point(6, 36)
        Me.lbl_TextBox4.Name = "lbl_TextBox4"
        Me.lbl_TextBox4.Size = New System.Drawing.Size(90, 17)
        Me.lbl_TextBox4.TabIndex = 182
        Me.lbl_TextBox4.Text = "TextBox4:"
        Me.lbl_TextBox4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(98, 33)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(140, 21)
        Me.TextBox4.TabIndex = 183
        '
        'lbl_TextBox5
        '
        Me.lbl_TextBox5.Location = New System.Drawing.Point(251, 36)
        Me.lbl_TextBox5.Name = "lbl_TextBox5"
        Me.lbl_TextBox5.Size = New System.Drawing.Size(90, 17)
        Me.lbl_TextBox5.TabIndex = 184
        Me.lbl_TextBox5.Text = "TextBox5:"
        Me.lbl_TextBox5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(343, 33)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(140, 21)
        Me.TextBox5.TabIndex = 185
        '
        'lbl_TextBox6
        '
        Me.lbl_TextBox6.Location = New System.Drawing.Point(496, 36)
        Me.lbl_TextBox6.Name = "lbl_TextBox6"
        Me.lbl_TextBox6.Size = New System.Drawing.Size(90, 17)
        Me.lbl_TextBox6.TabIndex = 186
        Me.lbl_TextBox6.Text = "TextBox6:"
        Me.lbl_TextBox6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(588, 33)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(140, 21)
        Me.TextBox6.TabIndex = 187
        '
        'lbl_TextBox7
        '
        Me.lbl_TextBox7.Location = New System.Drawing.Point(6, 63)
        Me.lbl_TextBox7.Name = "lbl_TextBox7"
        Me.lbl_TextBox7.Size = New System.Drawing.Size(90, 17)
        Me.lbl_TextBox7.TabIndex = 188
        Me.lbl_TextBox7.Text = "TextBox7:"
        Me.lbl_TextBox7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(98, 60)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(140, 21)
        Me.TextBox7.TabIndex = 189
        '
        'lbl_TextBox8
        '
        Me.lbl_TextBox8.Location = New System.Drawing.Point(251, 63)
        Me.lbl_TextBox8.Name = "lbl_TextBox8"
        Me.lbl_TextBox8.Size = New System.Drawing.Size(90, 17)
        Me.lbl_TextBox8.TabIndex = 190
        Me.lbl_TextBox8.Text = "TextBox8:"
        Me.lbl_TextBox8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(343, 60)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(140, 21)
        Me.TextBox8.TabIndex = 191
        '
        'lbl_TextBox9
        '
        Me.lbl_TextBox9.Location = New System.Drawing.Point(496, 63)
        Me.lbl_TextBox9.Name = "lbl_TextBox9"
        Me.lbl_TextBox9.Size = New System.Drawing.Size(90, 17)
        Me.lbl_TextBox9.TabIndex = 192
        Me.lbl_TextBox9.Text = "TextBox9:"
        Me.lbl_TextBox9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(588, 60)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(140, 21)
        Me.TextBox9.TabIndex = 193
        '
        'lbl_TextBox10
        '
        Me.lbl_TextBox10.Location = New System.Drawing.Point(6, 90)
        Me.lbl_TextBox10.Name = "lbl_TextBox10"
        Me.lbl_TextBox10.Size = New System.Drawing.Size(90, 17)
        Me.lbl_TextBox10.TabIndex = 194
        Me.lbl_TextBox10.Text = "TextBox10:"
        Me.lbl_TextBox10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(98, 87)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(140, 21)
        Me.TextBox10.TabIndex = 195
        '
        'lbl_TextBox47
        '
        Me.lbl_TextBox47.Location = New System.Drawing.Point(251, 90)
        Me.lbl_TextBox47.Name = "lbl_TextBox47"
        Me.lbl_TextBox47.Size = New System.Drawing.Size(90, 17)
        Me.lbl_TextBox47.TabIndex = 196
        Me.lbl_TextBox47.Text = "TextBox47:"
        Me.lbl_TextBox47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox47
        '
        Me.TextBox47.Location = New System.Drawing.Point(343, 87)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(140, 21)
        Me.TextBox47.TabIndex = 197
        '
        'lbl_TextBox48
        '
        Me.lbl_TextBox48.Location = New System.Drawing.Point(496, 90)
        Me.lbl_TextBox48.Name = "lbl_TextBox48"
        Me.lbl_TextBox48.Size = New System.Drawing.Size(90, 17)
        Me.lbl_TextBox48.TabIndex = 198
        Me.lbl_TextBox48.Text = "TextBox48:"
        Me.lbl_TextBox48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox48
        '
        Me.TextBox48.Location = New System.Drawing.Point(588, 87)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(140, 21)
        Me.TextBox48.TabIndex = 199
        '
        'lbl_TextBox49
        '
        Me.lbl_TextBox49.Location = New System.Drawing.Point(6, 117)
        Me.lbl_TextBox49.Name = "lbl_TextBox49"
        Me.lbl_TextBox49.Size = New System.Drawing.Size(90, 17)
        Me.lbl_TextBox49.TabIndex = 200
        Me.lbl_TextBox49.Text = "TextBox49:"
        Me.lbl_TextBox49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox49
        '
        Me.TextBox49.Location = New System.Drawing.Point(98, 114)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(140, 21)
        Me.TextBox49.TabIndex = 201
        '
        'lbl_TextBox50
        '
        Me.lbl_TextBox50.Location = New System.Drawing.Point(251, 117)
        Me.lbl_TextBox50.Name = "lbl_TextBox50"
        Me.lbl_TextBox50.Size = New System.Drawing.Size(90, 17)
        Me.lbl_TextBox50.TabIndex = 202
        Me.lbl_TextBox50.Text = "TextBox50:"
        Me.lbl_TextBox50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox50
        '
        Me.TextBox50.Location = New System.Drawing.Point(343, 114)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(140, 21)
        Me.TextBox50.TabIndex = 203
        '
        'lbl_TextBox51
        '
        Me.lbl_TextBox51.Location = New System.Drawing.Point(496, 117)
        Me.lbl_TextBox51.Name = "lbl_TextBox51"
        Me.lbl_TextBox51.Size = New System.Drawing.Size(90, 17)
        Me.lbl_TextBox51.TabIndex = 204
        Me.lbl_TextBox51.Text = "TextBox51:"
        Me.lbl_TextBox51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox51
        '
        Me.TextBox51.Location = New System.Drawing.Point(588, 114)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(140, 21)
        Me.TextBox51.TabIndex = 205
        '
        'lbl_TextBox52
        '
        Me.lbl_TextBox52.Location = New System.Drawing.Point(6, 144)
        Me.lbl_TextBox52.Name = "lbl_TextBox52"
        Me.lbl_TextBox52.Size = New System.Drawing.Size(90, 17)
        Me.lbl_TextBox52.TabIndex = 206
        Me.lbl_TextBox52.Text = "TextBox52:"
        Me.lbl_TextBox52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox52
        '
        Me.TextBox52.Location = New System.Drawing.Point(98, 141)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(140, 21)
        Me.TextBox52.TabIndex = 207
        '
        'lbl_for_rent_total_fee
        '
        Me.lbl_for_rent_total_fee.Location = New System.Drawing.Point(251, 144)
        Me.lbl_for_rent_total_fee.Name = "lbl_for_rent_total_fee"
        Me.lbl_for_rent_total_fee.Size = New System.Drawing.Size(90, 17)
        Me.lbl_for_rent_total_fee.TabIndex = 208
        Me.lbl_for_rent_total_fee.Text = "for_rent_total_fee:"
        Me.lbl_for_rent_total_fee.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'for_rent_total_fee
        '
        Me.for_rent_total_fee.Location = New System.Drawing.Point(343, 141)
        Me.for_rent_total_fee.Name = "for_rent_total_fee"
        Me.for_rent_total_fee.Size = New System.Drawing.Size(140, 21)
        Me.for_rent_total_fee.TabIndex = 209
        '
        'lbl_a_avg_rent_fee
        '
        Me.lbl_a_avg_rent_fee.Location = New System.Drawing.Point(496, 144)
        Me.lbl_a_avg_rent_fee.Name = "lbl_a_avg_rent_fee"
        Me.lbl_a_avg_rent_fee.Size = New System.Drawing.Size(90, 17)
        Me.lbl_a_avg_rent_fee.TabIndex = 210
        Me.lbl_a_avg_rent_fee.Text = "a_avg_rent_fee:"
        Me.lbl_a_avg_rent_fee.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'a_avg_rent_fee
        '
        Me.a_avg_rent_fee.Location = New System.Drawing.Point(588, 141)
        Me.a_avg_rent_fee.Name = "a_avg_rent_fee"
        Me.a_avg_rent_fee.Size = New System.Drawing.Size(140, 21)
        Me.a_avg_rent_fee.TabIndex = 211
        '
        'lbl_a_house_price
        '
        Me.lbl_a_house_price.Location = New System.Drawing.Point(6, 171)
        Me.lbl_a_house_price.Name = "lbl_a_house_price"
        Me.lbl_a_house_price.Size = New System.Drawing.Size(90, 17)
        Me.lbl_a_house_price.TabIndex = 212
        Me.lbl_a_house_price.Text = "a_house_price:"
        Me.lbl_a_house_price.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'a_house_price
        '
        Me.a_house_price.Location = New System.Drawing.Point(98, 168)
        Me.a_house_price.Name = "a_house_price"
        Me.a_house_price.Size = New System.Drawing.Size(140, 21)
        Me.a_house_price.TabIndex = 213
        '
        'lbl_a_pay_first_ratio
        '
        Me.lbl_a_pay_first_ratio.Location = New System.Drawing.Point(251, 171)
        Me.lbl_a_pay_first_ratio.Name = "lbl_a_pay_first_ratio"
        Me.lbl_a_pay_first_ratio.Size = New System.Drawing.Size(90, 17)
        Me.lbl_a_pay_first_ratio.TabIndex = 214
        Me.lbl_a_pay_first_ratio.Text = "a_pay_first_ratio:"
        Me.lbl_a_pay_first_ratio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'a_pay_first_ratio
        '
        Me.a_pay_first_ratio.Location = New System.Drawing.Point(343, 168)
        Me.a_pay_first_ratio.Name = "a_pay_first_ratio"
        Me.a_pay_first_ratio.Size = New System.Drawing.Size(140, 21)
        Me.a_pay_first_ratio.TabIndex = 215
        '
        'lbl_a_loan_amount
        '
        Me.lbl_a_loan_amount.Location = New System.Drawing.Point(496, 171)
        Me.lbl_a_loan_amount.Name = "lbl_a_loan_amount"
        Me.lbl_a_loan_amount.Size = New System.Drawing.Size(90, 17)
        Me.lbl_a_loan_amount.TabIndex = 216
        Me.lbl_a_loan_amount.Text = "a_loan_amount:"
        Me.lbl_a_loan_amount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'a_loan_amount
        '
        Me.a_loan_amount.Location = New System.Drawing.Point(588, 168)
        Me.a_loan_amount.Name = "a_loan_amount"
        Me.a_loan_amount.Size = New System.Drawing.Size(140, 21)
        Me.a_loan_amount.TabIndex = 217
        '
        'lbl_a_loan_rate
        '
        Me.lbl_a_loan_rate.Location = New System.Drawing.Point(6, 198)
        Me.lbl_a_loan_rate.Name = "lbl_a_loan_rate"
        Me.lbl_a_loan_rate.Size = New System.Drawing.Size(90, 17)
        Me.lbl_a_loan_rate.TabIndex = 218
        Me.lbl_a_loan_rate.Text = "a_loan_rate:"
        Me.lbl_a_loan_rate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'a_loan_rate
        '
        Me.a_loan_rate.Location = New System.Drawing.Point(98, 195)
        Me.a_loan_rate.Name = "a_loan_rate"
        Me.a_loan_rate.Size = New System.Drawing.Size(140, 21)
        Me.a_loan_rate.TabIndex = 219
        '
        'lbl_a_loan_year
        '
        Me.lbl_a_loan_year.Location = New System.Drawing.Point(251, 198)
        Me.lbl_a_loan_year.Name = "lbl_a_loan_year"
        Me.lbl_a_loan_year.Size = New System.Drawing.Size(90, 17)
        Me.lbl_a_loan_year.TabIndex = 220
        Me.lbl_a_loan_year.Text = "a_loan_year:"
        Me.lbl_a_loan_year.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'a_loan_year
        '
        Me.a_loan_year.Location = New System.Drawing.Point(343, 195)
        Me.a_loan_year.Name = "a_loan_year"
        Me.a_loan_year.Size = New System.Drawing.Size(140, 21)
        Me.a_loan_year.TabIndex = 221
        '
        'lbl_a_earn_cost_profit
        '
        Me.lbl_a_earn_cost_profit.Location = New System.Drawing.Point(496, 198)
        Me.lbl_a_earn_cost_profit.Name = "lbl_a_earn_cost_profit"
        Me.lbl_a_earn_cost_profit.Size = New System.Drawing.Size(90, 17)
        Me.lbl_a_earn_cost_profit.TabIndex = 222
        Me.lbl_a_earn_cost_profit.Text = "a_earn_cost_profit:"
        Me.lbl_a_earn_cost_profit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'a_earn_cost_profit
        '
        Me.a_earn_cost_profit.Location = New System.Drawing.Point(588, 195)
        Me.a_earn_cost_profit.Name = "a_earn_cost_profit"
        Me.a_earn_cost_profit.Size = New System.Drawing.Size(140, 21)
        Me.a_earn_cost_profit.TabIndex = 223
        '
        'lbl_a_month_profit
        '
        Me.lbl_a_month_profit.Location = New System.Drawing.Point(6, 225)
        Me.lbl_a_month_profit.Name = "lbl_a_month_profit"
        Me.lbl_a_month_profit.Size = New System.Drawing.Size(90, 17)
        Me.lbl_a_month_profit.TabIndex = 224
        Me.lbl_a_month_profit.Text = "a_month_profit:"
        Me.lbl_a_month_profit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'a_month_profit
        '
        Me.a_month_profit.Location = New System.Drawing.Point(98, 222)
        Me.a_month_profit.Name = "a_month_profit"
        Me.a_month_profit.Size = New System.Drawing.Size(140, 21)
        Me.a_month_profit.TabIndex = 225
        '
        'lbl_a_result
        '
        Me.lbl_a_result.Location = New System.Drawing.Point(251, 225)
        Me.lbl_a_result.Name = "lbl_a_result"
        Me.lbl_a_result.Size = New System.Drawing.Size(90, 17)
        Me.lbl_a_result.TabIndex = 226
        Me.lbl_a_result.Text = "a_result:"
        Me.lbl_a_result.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'a_result
        '
        Me.a_result.Location = New System.Drawing.Point(343, 222)
        Me.a_result.Name = "a_result"
        Me.a_result.Size = New System.Drawing.Size(140, 21)
        Me.a_result.TabIndex = 227
        '
        'lbl_a_month_rent
        '
        Me.lbl_a_month_rent.Location = New System.Drawing.Point(496, 225)
        Me.lbl_a_month_rent.Name = "lbl_a_month_rent"
        Me.lbl_a_month_rent.Size = New System.Drawing.Size(90, 17)
        Me.lbl_a_month_rent.TabIndex = 228
        Me.lbl_a_month_rent.Text = "a_month_rent:"
        Me.lbl_a_month_rent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'a_month_rent
        '
        Me.a_month_rent.Location = New System.Drawing.Point(588, 222)
        Me.a_month_rent.Name = "a_month_rent"
        Me.a_month_rent.Size = New System.Drawing.Size(140, 21)
        Me.a_month_rent.TabIndex = 229
        '
        'lbl_rent_increase_rate
        '
        Me.lbl_rent_increase_rate.Location = New System.Drawing.Point(6, 252)
        Me.lbl_rent_increase_rate.Name = "lbl_rent_increase_rate"
        Me.lbl_rent_increase_rate.Size = New System.Drawing.Size(90, 17)
        Me.lbl_rent_increase_rate.TabIndex = 230
        Me.lbl_rent_increase_rate.Text = "rent_increase_rate:"
        Me.lbl_rent_increase_rate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rent_increase_rate
        '
        Me.rent_increase_rate.Location = New System.Drawing.Point(98, 249)
        Me.rent_increase_rate.Name = "rent_increase_rate"
        Me.rent_increase_rate.Size = New System.Drawing.Size(140, 21)
        Me.rent_increase_rate.TabIndex = 231
        '
        'lbl_rent_year_c
        '
        Me.lbl_rent_year_c.Location = New System.Drawing.Point(251, 252)
        Me.lbl_rent_year_c.Name = "lbl_rent_year_c"
        Me.lbl_rent_year_c.Size = New System.Drawing.Size(90, 17)
        Me.lbl_rent_year_c.TabIndex = 232
        Me.lbl_rent_year_c.Text = "rent_year_c:"
        Me.lbl_rent_year_c.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rent_year_c
        '
        Me.rent_year_c.Location = New System.Drawing.Point(343, 249)
        Me.rent_year_c.Name = "rent_year_c"
        Me.rent_year_c.Size = New System.Drawing.Size(140, 21)
        Me.rent_year_c.TabIndex = 233
        '
        'lbl_buy_house_price
        '
        Me.lbl_buy_house_price.Location = New System.Drawing.Point(496, 252)
        Me.lbl_buy_house_price.Name = "lbl_buy_house_price"
        Me.lbl_buy_house_price.Size = New System.Drawing.Size(90, 17)
        Me.lbl_buy_house_price.TabIndex = 234
        Me.lbl_buy_house_price.Text = "buy_house_price:"
        Me.lbl_buy_house_price.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'buy_house_price
        '
        Me.buy_house_price.Location = New System.Drawing.Point(588, 249)
        Me.buy_house_price.Name = "buy_house_price"
        Me.buy_house_price.Size = New System.Drawing.Size(140, 21)
        Me.buy_house_price.TabIndex = 235
        '
        'lbl_b_loan_ratio
        '
        Me.lbl_b_loan_ratio.Location = New System.Drawing.Point(6, 279)
        Me.lbl_b_loan_ratio.Name = "lbl_b_loan_ratio"
        Me.lbl_b_loan_ratio.Size = New System.Drawing.Size(90, 17)
        Me.lbl_b_loan_ratio.TabIndex = 236
        Me.lbl_b_loan_ratio.Text = "b_loan_ratio:"
        Me.lbl_b_loan_ratio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'b_loan_ratio
        '
        Me.b_loan_ratio.Location = New System.Drawing.Point(98, 276)
        Me.b_loan_ratio.Name = "b_loan_ratio"
        Me.b_loan_ratio.Size = New System.Drawing.Size(140, 21)
        Me.b_loan_ratio.TabIndex = 237
        '
        'lbl_b_loan_rate
        '
        Me.lbl_b_loan_rate.Location = New System.Drawing.Point(251, 279)
        Me.lbl_b_loan_rate.Name = "lbl_b_loan_rate"
        Me.lbl_b_loan_rate.Size = New System.Drawing.Size(90, 17)
        Me.lbl_b_loan_rate.TabIndex = 238
        Me.lbl_b_loan_rate.Text = "b_loan_rate:"
        Me.lbl_b_loan_rate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'b_loan_rate
        '
        Me.b_loan_rate.Location = New System.Drawing.Point(343, 276)
        Me.b_loan_rate.Name = "b_loan_rate"
        Me.b_loan_rate.Size = New System.Drawing.Size(140, 21)
        Me.b_loan_rate.TabIndex = 239
        '
        'lbl_month_loss_ratio
        '
        Me.lbl_month_loss_ratio.Location = New System.Drawing.Point(496, 279)
        Me.lbl_month_loss_ratio.Name = "lbl_month_loss_ratio"
        Me.lbl_month_loss_ratio.Size = New System.Drawing.Size(90, 17)
        Me.lbl_month_loss_ratio.TabIndex = 240
        Me.lbl_month_loss_ratio.Text = "month_loss_ratio:"
        Me.lbl_month_loss_ratio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'month_loss_ratio
        '
        Me.month_loss_ratio.Location = New System.Drawing.Point(588, 276)
        Me.month_loss_ratio.Name = "month_loss_ratio"
        Me.month_loss_ratio.Size = New System.Drawing.Size(140, 21)
        Me.month_loss_ratio.TabIndex = 241
        '
        'lbl_b_first_pay
        '
        Me.lbl_b_first_pay.Location = New System.Drawing.Point(6, 306)
        Me.lbl_b_first_pay.Name = "lbl_b_first_pay"
        Me.lbl_b_first_pay.Size = New System.Drawing.Size(90, 17)
        Me.lbl_b_first_pay.TabIndex = 242
        Me.lbl_b_first_pay.Text = "b_first_pay:"
        Me.lbl_b_first_pay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'b_first_pay
        '
        Me.b_first_pay.Location = New System.Drawing.Point(98, 303)
        Me.b_first_pay.Name = "b_first_pay"
        Me.b_first_pay.Size = New System.Drawing.Size(140, 21)
        Me.b_first_pay.TabIndex = 243
        '
        'lbl_b_month_loss
        '
        Me.lbl_b_month_loss.Location = New System.Drawing.Point(251, 306)
        Me.lbl_b_month_loss.Name = "lbl_b_month_loss"
        Me.lbl_b_month_loss.Size = New System.Drawing.Size(90, 17)
        Me.lbl_b_month_loss.TabIndex = 244
        Me.lbl_b_month_loss.Text = "b_month_loss:"
        Me.lbl_b_month_loss.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'b_month_loss
        '
        Me.b_month_loss.Location = New System.Drawing.Point(343, 303)
        Me.b_month_loss.Name = "b_month_loss"
        Me.b_month_loss.Size = New System.Drawing.Size(140, 21)
        Me.b_month_loss.TabIndex = 245
        '
        'lbl_b_loan_amount
        '
        Me.lbl_b_loan_amount.Location = New System.Drawing.Point(496, 306)
        Me.lbl_b_loan_amount.Name = "lbl_b_loan_amount"
        Me.lbl_b_loan_amount.Size = New System.Drawing.Size(90, 17)
        Me.lbl_b_loan_amount.TabIndex = 246
        Me.lbl_b_loan_amount.Text = "b_loan_amount:"
        Me.lbl_b_loan_amount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'b_loan_amount
        '
        Me.b_loan_amount.Location = New System.Drawing.Point(588, 303)
        Me.b_loan_amount.Name = "b_loan_amount"
        Me.b_loan_amount.Size = New System.Drawing.Size(140, 21)
        Me.b_loan_amount.TabIndex = 247
        '
        'lbl_b_house_cost
        '
        Me.lbl_b_house_cost.Location = New System.Drawing.Point(6, 333)
        Me.lbl_b_house_cost.Name = "lbl_b_house_cost"
        Me.lbl_b_house_cost.Size = New System.Drawing.Size(90, 17)
        Me.lbl_b_house_cost.TabIndex = 248
        Me.lbl_b_house_cost.Text = "b_house_cost:"
        Me.lbl_b_house_cost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'b_house_cost
        '
        Me.b_house_cost.Location = New System.Drawing.Point(98, 330)
        Me.b_house_cost.Name = "b_house_cost"
        Me.b_house_cost.Size = New System.Drawing.Size(140, 21)
        Me.b_house_cost.TabIndex = 249
        '
        'lbl_b_total_cost
        '
        Me.lbl_b_total_cost.Location = New System.Drawing.Point(251, 333)
        Me.lbl_b_total_cost.Name = "lbl_b_total_cost"
        Me.lbl_b_total_cost.Size = New System.Drawing.Size(90, 17)
        Me.lbl_b_total_cost.TabIndex = 250
        Me.lbl_b_total_cost.Text = "b_total_cost:"
        Me.lbl_b_total_cost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'b_total_cost
        '
        Me.b_total_cost.Location = New System.Drawing.Point(343, 330)
        Me.b_total_cost.Name = "b_total_cost"
        Me.b_total_cost.Size = New System.Drawing.Size(140, 21)
        Me.b_total_cost.TabIndex = 251
        '
        'lbl_b_month_pay
        '
        Me.lbl_b_month_pay.Location = New System.Drawing.Point(496, 333)
        Me.lbl_b_month_pay.Name = "lbl_b_month_pay"
        Me.lbl_b_month_pay.Size = New System.Drawing.Size(90, 17)
        Me.lbl_b_month_pay.TabIndex = 252
        Me.lbl_b_month_pay.Text = "b_month_pay:"
        Me.lbl_b_month_pay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'b_month_pay
        '
        Me.b_month_pay.Location = New System.Drawing.Point(588, 330)
        Me.b_month_pay.Name = "b_month_pay"
        Me.b_month_pay.Size = New System.Drawing.Size(140, 21)
        Me.b_month_pay.TabIndex = 253
        '
        'lbl_pay_accumulation_fund
        '
        Me.lbl_pay_accumulation_fund.Location = New System.Drawing.Point(6, 360)
        Me.lbl_pay_accumulation_fund.Name = "lbl_pay_accumulation_fund"
        Me.lbl_pay_accumulation_fund.Size = New System.Drawing.Size(90, 17)
        Me.lbl_pay_accumulation_fund.TabIndex = 254
        Me.lbl_pay_accumulation_fund.Text = "pay_accumulation_fund:"
        Me.lbl_pay_accumulation_fund.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pay_accumulation_fund
        '
        Me.pay_accumulation_fund.Location = New System.Drawing.Point(98, 357)
        Me.pay_accumulation_fund.Name = "pay_accumulation_fund"
        Me.pay_accumulation_fund.Size = New System.Drawing.Size(140, 21)
        Me.pay_accumulation_fund.TabIndex = 255
        '
        'lbl_b_total_interest
        '
        Me.lbl_b_total_interest.Location = New System.Drawing.Point(251, 360)
        Me.lbl_b_total_interest.Name = "lbl_b_total_interest"
        Me.lbl_b_total_interest.Size = New System.Drawing.Size(90, 17)
        Me.lbl_b_total_interest.TabIndex = 256
        Me.lbl_b_total_interest.Text = "b_total_interest:"
        Me.lbl_b_total_interest.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'b_total_interest
        '
        Me.b_total_interest.Location = New System.Drawing.Point(343, 357)
        Me.b_total_interest.Name = "b_total_interest"
        Me.b_total_interest.Size = New System.Drawing.Size(140, 21)
        Me.b_total_interest.TabIndex = 257
        '
        'lbl_b_sell_profit
        '
        Me.lbl_b_sell_profit.Location = New System.Drawing.Point(496, 360)
        Me.lbl_b_sell_profit.Name = "lbl_b_sell_profit"
        Me.lbl_b_sell_profit.Size = New System.Drawing.Size(90, 17)
        Me.lbl_b_sell_profit.TabIndex = 258
        Me.lbl_b_sell_profit.Text = "b_sell_profit:"
        Me.lbl_b_sell_profit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'b_sell_profit
        '
        Me.b_sell_profit.Location = New System.Drawing.Point(588, 357)
        Me.b_sell_profit.Name = "b_sell_profit"
        Me.b_sell_profit.Size = New System.Drawing.Size(140, 21)
        Me.b_sell_profit.TabIndex = 259
        '
        'lbl_b_sell_price
        '
        Me.lbl_b_sell_price.Location = New System.Drawing.Point(6, 387)
        Me.lbl_b_sell_price.Name = "lbl_b_sell_price"
        Me.lbl_b_sell_price.Size = New System.Drawing.Size(90, 17)
        Me.lbl_b_sell_price.TabIndex = 260
        Me.lbl_b_sell_price.Text = "b_sell_price:"
        Me.lbl_b_sell_price.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'b_sell_price
        '
        Me.b_sell_price.Location = New System.Drawing.Point(98, 384)
        Me.b_sell_price.Name = "b_sell_price"
        Me.b_sell_price.Size = New System.Drawing.Size(140, 21)
        Me.b_sell_price.TabIndex = 261
        '
        'lbl_b_buy_result
        '
        Me.lbl_b_buy_result.Location = New System.Drawing.Point(251, 387)
        Me.lbl_b_buy_result.Name = "lbl_b_buy_result"
        Me.lbl_b_buy_result.Size = New System.Drawing.Size(90, 17)
        Me.lbl_b_buy_result.TabIndex = 262
        Me.lbl_b_buy_result.Text = "b_buy_result:"
        Me.lbl_b_buy_result.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'b_buy_result
        '
        Me.b_buy_result.Location = New System.Drawing.Point(343, 384)
        Me.b_buy_result.Name = "b_buy_result"
        Me.b_buy_result.Size = New System.Drawing.Size(140, 21)
        Me.b_buy_result.TabIndex = 263
        '
        'lbl_b_serve_fee
        '
        Me.lbl_b_serve_fee.Location = New System.Drawing.Point(496, 387)
        Me.lbl_b_serve_fee.Name = "lbl_b_serve_fee"
        Me.lbl_b_serve_fee.Size = New System.Drawing.Size(90, 17)
        Me.lbl_b_serve_fee.TabIndex = 264
        Me.lbl_b_serve_fee.Text = "b_serve_fee:"
        Me.lbl_b_serve_fee.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'b_serve_fee
        '
        Me.b_serve_fee.Location = New System.Drawing.Point(588, 384)
        Me.b_serve_fee.Name = "b_serve_fee"
        Me.b_serve_fee.Size = New System.Drawing.Size(140, 21)
        Me.b_serve_fee.TabIndex = 265
        '
        'lbl_build_area
        '
        Me.lbl_build_area.Location = New System.Drawing.Point(6, 414)
        Me.lbl_build_area.Name = "lbl_build_area"
        Me.lbl_build_area.Size = New System.Drawing.Size(90, 17)
        Me.lbl_build_area.TabIndex = 266
        Me.lbl_build_area.Text = "build_area:"
        Me.lbl_build_area.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'build_area
        '
        Me.build_area.Location = New System.Drawing.Point(98, 411)
        Me.build_area.Name = "build_area"
        Me.build_area.Size = New System.Drawing.Size(140, 21)
        Me.build_area.TabIndex = 267
        '
        'lbl_serve_price_ratio
        '
        Me.lbl_serve_price_ratio.Location = New System.Drawing.Point(251, 414)
        Me.lbl_serve_price_ratio.Name = "lbl_serve_price_ratio"
        Me.lbl_serve_price_ratio.Size = New System.Drawing.Size(90, 17)
        Me.lbl_serve_price_ratio.TabIndex = 268
        Me.lbl_serve_price_ratio.Text = "serve_price_ratio:"
        Me.lbl_serve_price_ratio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'serve_price_ratio
        '
        Me.serve_price_ratio.Location = New System.Drawing.Point(343, 411)
        Me.serve_price_ratio.Name = "serve_price_ratio"
        Me.serve_price_ratio.Size = New System.Drawing.Size(140, 21)
        Me.serve_price_ratio.TabIndex = 269
        '
        'lbl_b_month_total
        '
        Me.lbl_b_month_total.Location = New System.Drawing.Point(496, 414)
        Me.lbl_b_month_total.Name = "lbl_b_month_total"
        Me.lbl_b_month_total.Size = New System.Drawing.Size(90, 17)
        Me.lbl_b_month_total.TabIndex = 270
        Me.lbl_b_month_total.Text = "b_month_total:"
        Me.lbl_b_month_total.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'b_month_total
        '
        Me.b_month_total.Location = New System.Drawing.Point(588, 411)
        Me.b_month_total.Name = "b_month_total"
        Me.b_month_total.Size = New System.Drawing.Size(140, 21)
        Me.b_month_total.TabIndex = 271
        '
        'lbl_b_debt_result
        '
        Me.lbl_b_debt_result.Location = New System.Drawing.Point(6, 441)
        Me.lbl_b_debt_result.Name = "lbl_b_debt_result"
        Me.lbl_b_debt_result.Size = New System.Drawing.Size(90, 17)
        Me.lbl_b_debt_result.TabIndex = 272
        Me.lbl_b_debt_result.Text = "b_debt_result:"
        Me.lbl_b_debt_result.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'b_debt_result
        '
        Me.b_debt_result.Location = New System.Drawing.Point(98, 438)
        Me.b_debt_result.Name = "b_debt_result"
        Me.b_debt_result.Size = New System.Drawing.Size(140, 21)
        Me.b_debt_result.TabIndex = 273
        '
        'lbl_b_pay_debt_type
        '
        Me.lbl_b_pay_debt_type.Location = New System.Drawing.Point(251, 441)
        Me.lbl_b_pay_debt_type.Name = "lbl_b_pay_debt_type"
        Me.lbl_b_pay_debt_type.Size = New System.Drawing.Size(90, 17)
        Me.lbl_b_pay_debt_type.TabIndex = 274
        Me.lbl_b_pay_debt_type.Text = "b_pay_debt_type:"
        Me.lbl_b_pay_debt_type.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'b_pay_debt_type
        '
        Me.b_pay_debt_type.Location = New System.Drawing.Point(343, 438)
        Me.b_pay_debt_type.Name = "b_pay_debt_type"
        Me.b_pay_debt_type.Size = New System.Drawing.Size(140, 21)
        Me.b_pay_debt_type.TabIndex = 275
        '
        'lbl_b_h_total_a_amt
        '
        Me.lbl_b_h_total_a_amt.Location = New System.Drawing.Point(496, 441)
        Me.lbl_b_h_total_a_amt.Name = "lbl_b_h_total_a_amt"
        Me.lbl_b_h_total_a_amt.Size = New System.Drawing.Size(90, 17)
        Me.lbl_b_h_total_a_amt.TabIndex = 276
        Me.lbl_b_h_total_a_amt.Text = "b_h_total_a_amt:"
        Me.lbl_b_h_total_a_amt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'b_h_total_a_amt
        '
        Me.b_h_total_a_amt.Location = New System.Drawing.Point(588, 438)
        Me.b_h_total_a_amt.Name = "b_h_total_a_amt"
        Me.b_h_total_a_amt.Size = New System.Drawing.Size(140, 21)
        Me.b_h_total_a_amt.TabIndex = 277
        '
        'lbl_b_name_a_amt
        '
        Me.lbl_b_name_a_amt.Location = New System.Drawing.Point(6, 468)
        Me.lbl_b_name_a_amt.Name = "lbl_b_name_a_amt"
        Me.lbl_b_name_a_amt.Size = New System.Drawing.Size(90, 17)
        Me.lbl_b_name_a_amt.TabIndex = 278
        Me.lbl_b_name_a_amt.Text = "b_name_a_amt:"
        Me.lbl_b_name_a_amt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'b_name_a_amt
        '
        Me.b_name_a_amt.Location = New System.Drawing.Point(98, 465)
        Me.b_name_a_amt.Name = "b_name_a_amt"
        Me.b_name_a_amt.Size = New System.Drawing.Size(140, 21)
        Me.b_name_a_amt.TabIndex = 279
        '
        'lbl_middle_relationship_amt
        '
        Me.lbl_middle_relationship_amt.Location = New System.Drawing.Point(251, 468)
        Me.lbl_middle_relationship_amt.Name = "lbl_middle_relationship_amt"
        Me.lbl_middle_relationship_amt.Size = New System.Drawing.Size(90, 17)
        Me.lbl_middle_relationship_amt.TabIndex = 280
        Me.lbl_middle_relationship_amt.Text = "middle_relationship_amt:"
        Me.lbl_middle_relationship_amt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'middle_relationship_amt
        '
        Me.middle_relationship_amt.Location = New System.Drawing.Point(343, 465)
        Me.middle_relationship_amt.Name = "middle_relationship_amt"
        Me.middle_relationship_amt.Size = New System.Drawing.Size(140, 21)
        Me.middle_relationship_amt.TabIndex = 281
        '
        'lbl_b_down_pmt_amt
        '
        Me.lbl_b_down_pmt_amt.Location = New System.Drawing.Point(496, 468)
        Me.lbl_b_down_pmt_amt.Name = "lbl_b_down_pmt_amt"
        Me.lbl_b_down_pmt_amt.Size = New System.Drawing.Size(90, 17)
        Me.lbl_b_down_pmt_amt.TabIndex = 282
        Me.lbl_b_down_pmt_amt.Text = "b_down_pmt_amt:"
        Me.lbl_b_down_pmt_amt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'b_down_pmt_amt
        '
        Me.b_down_pmt_amt.Location = New System.Drawing.Point(588, 465)
        Me.b_down_pmt_amt.Name = "b_down_pmt_amt"
        Me.b_down_pmt_amt.Size = New System.Drawing.Size(140, 21)
        Me.b_down_pmt_amt.TabIndex = 283
        '
        'lbl_b_closing_costs_amt
        '
        Me.lbl_b_closing_costs_amt.Location = New System.Drawing.Point(6, 495)
        Me.lbl_b_closing_costs_amt.Name = "lbl_b_closing_costs_amt"
        Me.lbl_b_closing_costs_amt.Size = New System.Drawing.Size(90, 17)
        Me.lbl_b_closing_costs_amt.TabIndex = 284
        Me.lbl_b_closing_costs_amt.Text = "b_closing_costs_amt:"
        Me.lbl_b_closing_costs_amt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'b_closing_costs_amt
        '
        Me.b_closing_costs_amt.Location = New System.Drawing.Point(98, 492)
        Me.b_closing_costs_amt.Name = "b_closing_costs_amt"
        Me.b_closing_costs_amt.Size = New System.Drawing.Size(140, 21)
        Me.b_closing_costs_amt.TabIndex = 285
        '
        'lbl_b_moving_amt
        '
        Me.lbl_b_moving_amt.Location = New System.Drawing.Point(251, 495)
        Me.lbl_b_moving_amt.Name = "lbl_b_moving_amt"
        Me.lbl_b_moving_amt.Size = New System.Drawing.Size(90, 17)
        Me.lbl_b_moving_amt.TabIndex = 286
        Me.lbl_b_moving_amt.Text = "b_moving_amt:"
        Me.lbl_b_moving_amt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'b_moving_amt
        '
        Me.b_moving_amt.Location = New System.Drawing.Point(343, 492)
        Me.b_moving_amt.Name = "b_moving_amt"
        Me.b_moving_amt.Size = New System.Drawing.Size(140, 21)
        Me.b_moving_amt.TabIndex = 287
        '
        'lbl_b_renovation_amt
        '
        Me.lbl_b_renovation_amt.Location = New System.Drawing.Point(496, 495)
        Me.lbl_b_renovation_amt.Name = "lbl_b_renovation_amt"
        Me.lbl_b_renovation_amt.Size = New System.Drawing.Size(90, 17)
        Me.lbl_b_renovation_amt.TabIndex = 288
        Me.lbl_b_renovation_amt.Text = "b_renovation_amt:"
        Me.lbl_b_renovation_amt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'b_renovation_amt
        '
        Me.b_renovation_amt.Location = New System.Drawing.Point(588, 492)
        Me.b_renovation_amt.Name = "b_renovation_amt"
        Me.b_renovation_amt.Size = New System.Drawing.Size(140, 21)
        Me.b_renovation_amt.TabIndex = 289
        '
        'lbl_lowest_price_amt
        '
        Me.lbl_lowest_price_amt.Location = New System.Drawing.Point(6, 522)
        Me.lbl_lowest_price_amt.Name = "lbl_lowest_price_amt"
        Me.lbl_lowest_price_amt.Size = New System.Drawing.Size(90, 17)
        Me.lbl_lowest_price_amt.TabIndex = 290
        Me.lbl_lowest_price_amt.Text = "lowest_price_amt:"
        Me.lbl_lowest_price_amt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lowest_price_amt
        '
        Me.lowest_price_amt.Location = New System.Drawing.Point(98, 519)
        Me.lowest_price_amt.Name = "lowest_price_amt"
        Me.lowest_price_amt.Size = New System.Drawing.Size(140, 21)
        Me.lowest_price_amt.TabIndex = 291
        '
        'lbl_highest_price_amt
        '
        Me.lbl_highest_price_amt.Location = New System.Drawing.Point(251, 522)
        Me.lbl_highest_price_amt.Name = "lbl_highest_price_amt"
        Me.lbl_highest_price_amt.Size = New System.Drawing.Size(90, 17)
        Me.lbl_highest_price_amt.TabIndex = 292
        Me.lbl_highest_price_amt.Text = "highest_price_amt:"
        Me.lbl_highest_price_amt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'highest_price_amt
        '
        Me.highest_price_amt.Location = New System.Drawing.Point(343, 519)
        Me.highest_price_amt.Name = "highest_price_amt"
        Me.highest_price_amt.Size = New System.Drawing.Size(140, 21)
        Me.highest_price_amt.TabIndex = 293
        '
        'lbl_c_interest
        '
        Me.lbl_c_interest.Location = New System.Drawing.Point(496, 522)
        Me.lbl_c_interest.Name = "lbl_c_interest"
        Me.lbl_c_interest.Size = New System.Drawing.Size(90, 17)
        Me.lbl_c_interest.TabIndex = 294
        Me.lbl_c_interest.Text = "c_interest:"
        Me.lbl_c_interest.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'c_interest
        '
        Me.c_interest.Location = New System.Drawing.Point(588, 519)
        Me.c_interest.Name = "c_interest"
        Me.c_interest.Size = New System.Drawing.Size(140, 21)
        Me.c_interest.TabIndex = 295
        '
        'lbl_c_invest_amount
        '
        Me.lbl_c_invest_amount.Location = New System.Drawing.Point(6, 549)
        Me.lbl_c_invest_amount.Name = "lbl_c_invest_amount"
        Me.lbl_c_invest_amount.Size = New System.Drawing.Size(90, 17)
        Me.lbl_c_invest_amount.TabIndex = 296
        Me.lbl_c_invest_amount.Text = "c_invest_amount:"
        Me.lbl_c_invest_amount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'c_invest_amount
        '
        Me.c_invest_amount.Location = New System.Drawing.Point(98, 546)
        Me.c_invest_amount.Name = "c_invest_amount"
        Me.c_invest_amount.Size = New System.Drawing.Size(140, 21)
        Me.c_invest_amount.TabIndex = 297
        '
        'lbl_build_object_code
        '
        Me.lbl_build_object_code.Location = New System.Drawing.Point(251, 549)
        Me.lbl_build_object_code.Name = "lbl_build_object_code"
        Me.lbl_build_object_code.Size = New System.Drawing.Size(90, 17)
        Me.lbl_build_object_code.TabIndex = 298
        Me.lbl_build_object_code.Text = "build_object_code:"
        Me.lbl_build_object_code.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'build_object_code
        '
        Me.build_object_code.Location = New System.Drawing.Point(343, 546)
        Me.build_object_code.Name = "build_object_code"
        Me.build_object_code.Size = New System.Drawing.Size(140, 21)
        Me.build_object_code.TabIndex = 299
        '
        'lbl_pay_bank_interest_percent
        '
        Me.lbl_pay_bank_interest_percent.Location = New System.Drawing.Point(496, 549)
        Me.lbl_pay_bank_interest_percent.Name = "lbl_pay_bank_interest_percent"
        Me.lbl_pay_bank_interest_percent.Size = New System.Drawing.Size(90, 17)
        Me.lbl_pay_bank_interest_percent.TabIndex = 300
        Me.lbl_pay_bank_interest_percent.Text = "pay_bank_interest_percent:"
        Me.lbl_pay_bank_interest_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pay_bank_interest_percent
        '
        Me.pay_bank_interest_percent.Location = New System.Drawing.Point(588, 546)
        Me.pay_bank_interest_percent.Name = "pay_bank_interest_percent"
        Me.pay_bank_interest_percent.Size = New System.Drawing.Size(140, 21)
        Me.pay_bank_interest_percent.TabIndex = 301
        '
        'lbl_c_total
        '
        Me.lbl_c_total.Location = New System.Drawing.Point(6, 576)
        Me.lbl_c_total.Name = "lbl_c_total"
        Me.lbl_c_total.Size = New System.Drawing.Size(90, 17)
        Me.lbl_c_total.TabIndex = 302
        Me.lbl_c_total.Text = "c_total:"
        Me.lbl_c_total.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'c_total
        '
        Me.c_total.Location = New System.Drawing.Point(98, 573)
        Me.c_total.Name = "c_total"
        Me.c_total.Size = New System.Drawing.Size(140, 21)
        Me.c_total.TabIndex = 303
        '
        'lbl_c_invest_rate
        '
        Me.lbl_c_invest_rate.Location = New System.Drawing.Point(251, 576)
        Me.lbl_c_invest_rate.Name = "lbl_c_invest_rate"
        Me.lbl_c_invest_rate.Size = New System.Drawing.Size(90, 17)
        Me.lbl_c_invest_rate.TabIndex = 304
        Me.lbl_c_invest_rate.Text = "c_invest_rate:"
        Me.lbl_c_invest_rate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'c_invest_rate
        '
        Me.c_invest_rate.Location = New System.Drawing.Point(343, 573)
        Me.c_invest_rate.Name = "c_invest_rate"
        Me.c_invest_rate.Size = New System.Drawing.Size(140, 21)
        Me.c_invest_rate.TabIndex = 305
        '
        'lbl_c_year_amount
        '
        Me.lbl_c_year_amount.Location = New System.Drawing.Point(496, 576)
        Me.lbl_c_year_amount.Name = "lbl_c_year_amount"
        Me.lbl_c_year_amount.Size = New System.Drawing.Size(90, 17)
        Me.lbl_c_year_amount.TabIndex = 306
        Me.lbl_c_year_amount.Text = "c_year_amount:"
        Me.lbl_c_year_amount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'c_year_amount
        '
        Me.c_year_amount.Location = New System.Drawing.Point(588, 573)
        Me.c_year_amount.Name = "c_year_amount"
        Me.c_year_amount.Size = New System.Drawing.Size(140, 21)
        Me.c_year_amount.TabIndex = 307
        '
        'lbl_c_year_ratio
        '
        Me.lbl_c_year_ratio.Location = New System.Drawing.Point(6, 603)
        Me.lbl_c_year_ratio.Name = "lbl_c_year_ratio"
        Me.lbl_c_year_ratio.Size = New System.Drawing.Size(90, 17)
        Me.lbl_c_year_ratio.TabIndex = 308
        Me.lbl_c_year_ratio.Text = "c_year_ratio:"
        Me.lbl_c_year_ratio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'c_year_ratio
        '
        Me.c_year_ratio.Location = New System.Drawing.Point(98, 600)
        Me.c_year_ratio.Name = "c_year_ratio"
        Me.c_year_ratio.Size = New System.Drawing.Size(140, 21)
        Me.c_year_ratio.TabIndex = 309
        '
        'lbl_c_profit
        '
        Me.lbl_c_profit.Location = New System.Drawing.Point(251, 603)
        Me.lbl_c_profit.Name = "lbl_c_profit"
        Me.lbl_c_profit.Size = New System.Drawing.Size(90, 17)
        Me.lbl_c_profit.TabIndex = 310
        Me.lbl_c_profit.Text = "c_profit:"
        Me.lbl_c_profit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'c_profit
        '
        Me.c_profit.Location = New System.Drawing.Point(343, 600)
        Me.c_profit.Name = "c_profit"
        Me.c_profit.Size = New System.Drawing.Size(140, 21)
        Me.c_profit.TabIndex = 311
        '
        'lbl_main_rent_head
        '
        Me.lbl_main_rent_head.Location = New System.Drawing.Point(496, 603)
        Me.lbl_main_rent_head.Name = "lbl_main_rent_head"
        Me.lbl_main_rent_head.Size = New System.Drawing.Size(90, 17)
        Me.lbl_main_rent_head.TabIndex = 312
        Me.lbl_main_rent_head.Text = "main_rent_head:"
        Me.lbl_main_rent_head.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'main_rent_head
        '
        Me.main_rent_head.Location = New System.Drawing.Point(588, 600)
        Me.main_rent_head.Name = "main_rent_head"
        Me.main_rent_head.Size = New System.Drawing.Size(140, 21)
        Me.main_rent_head.TabIndex = 313
        '
        'lbl_object_modify_percent
        '
        Me.lbl_object_modify_percent.Location = New System.Drawing.Point(6, 630)
        Me.lbl_object_modify_percent.Name = "lbl_object_modify_percent"
        Me.lbl_object_modify_percent.Size = New System.Drawing.Size(90, 17)
        Me.lbl_object_modify_percent.TabIndex = 314
        Me.lbl_object_modify_percent.Text = "object_modify_percent:"
        Me.lbl_object_modify_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'object_modify_percent
        '
        Me.object_modify_percent.Location = New System.Drawing.Point(98, 627)
        Me.object_modify_percent.Name = "object_modify_percent"
        Me.object_modify_percent.Size = New System.Drawing.Size(140, 21)
        Me.object_modify_percent.TabIndex = 315
        '
        'lbl_c_cost
        '
        Me.lbl_c_cost.Location = New System.Drawing.Point(251, 630)
        Me.lbl_c_cost.Name = "lbl_c_cost"
        Me.lbl_c_cost.Size = New System.Drawing.Size(90, 17)
        Me.lbl_c_cost.TabIndex = 316
        Me.lbl_c_cost.Text = "c_cost:"
        Me.lbl_c_cost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'c_cost
        '
        Me.c_cost.Location = New System.Drawing.Point(343, 627)
        Me.c_cost.Name = "c_cost"
        Me.c_cost.Size = New System.Drawing.Size(140, 21)
        Me.c_cost.TabIndex = 317
        '
        'lbl_c_net
        '
        Me.lbl_c_net.Location = New System.Drawing.Point(496, 630)
        Me.lbl_c_net.Name = "lbl_c_net"
        Me.lbl_c_net.Size = New System.Drawing.Size(90, 17)
        Me.lbl_c_net.TabIndex = 318
        Me.lbl_c_net.Text = "c_net:"
        Me.lbl_c_net.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'c_net
        '
        Me.c_net.Location = New System.Drawing.Point(588, 627)
        Me.c_net.Name = "c_net"
        Me.c_net.Size = New System.Drawing.Size(140, 21)
        Me.c_net.TabIndex = 319
        '
        'lbl_c_balance
        '
        Me.lbl_c_balance.Location = New System.Drawing.Point(6, 657)
        Me.lbl_c_balance.Name = "lbl_c_balance"
        Me.lbl_c_balance.Size = New System.Drawing.Size(90, 17)
        Me.lbl_c_balance.TabIndex = 320
        Me.lbl_c_balance.Text = "c_balance:"
        Me.lbl_c_balance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'c_balance
        '
        Me.c_balance.Location = New System.Drawing.Point(98, 654)
        Me.c_balance.Name = "c_balance"
        Me.c_balance.Size = New System.Drawing.Size(140, 21)
        Me.c_balance.TabIndex = 321
        '
        'lbl_c_base_amount
        '
        Me.lbl_c_base_amount.Location = New System.Drawing.Point(251, 657)
        Me.lbl_c_base_amount.Name = "lbl_c_base_amount"
        Me.lbl_c_base_amount.Size = New System.Drawing.Size(90, 17)
        Me.lbl_c_base_amount.TabIndex = 322
        Me.lbl_c_base_amount.Text = "c_base_amount:"
        Me.lbl_c_base_amount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'c_base_amount
        '
        Me.c_base_amount.Location = New System.Drawing.Point(343, 654)
        Me.c_base_amount.Name = "c_base_amount"
        Me.c_base_amount.Size = New System.Drawing.Size(140, 21)
        Me.c_base_amount.TabIndex = 323
        '
        'lbl_month_rent
        '
        Me.lbl_month_rent.Location = New System.Drawing.Point(496, 657)
        Me.lbl_month_rent.Name = "lbl_month_rent"
        Me.lbl_month_rent.Size = New System.Drawing.Size(90, 17)
        Me.lbl_month_rent.TabIndex = 324
        Me.lbl_month_rent.Text = "month_rent:"
        Me.lbl_month_rent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'month_rent
        '
        Me.month_rent.Location = New System.Drawing.Point(588, 654)
        Me.month_rent.Name = "month_rent"
        Me.month_rent.Size = New System.Drawing.Size(140, 21)
        Me.month_rent.TabIndex = 325
        '
        'lbl_c_compare
        '
        Me.lbl_c_compare.Location = New System.Drawing.Point(6, 684)
        Me.lbl_c_compare.Name = "lbl_c_compare"
        Me.lbl_c_compare.Size = New System.Drawing.Size(90, 17)
        Me.lbl_c_compare.TabIndex = 326
        Me.lbl_c_compare.Text = "c_compare:"
        Me.lbl_c_compare.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'c_compare
        '
        Me.c_compare.Location = New System.Drawing.Point(98, 681)
        Me.c_compare.Name = "c_compare"
        Me.c_compare.Size = New System.Drawing.Size(140, 21)
        Me.c_compare.TabIndex = 327
        '
        'lbl_c_result
        '
        Me.lbl_c_result.Location = New System.Drawing.Point(251, 684)
        Me.lbl_c_result.Name = "lbl_c_result"
        Me.lbl_c_result.Size = New System.Drawing.Size(90, 17)
        Me.lbl_c_result.TabIndex = 328
        Me.lbl_c_result.Text = "c_result:"
        Me.lbl_c_result.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'c_result
        '
        Me.c_result.Location = New System.Drawing.Point(343, 681)
        Me.c_result.Name = "c_result"
        Me.c_result.Size = New System.Drawing.Size(140, 21)
        Me.c_result.TabIndex = 329
        '
        'lbl_c_closing_costs
        '
        Me.lbl_c_closing_costs.Location = New System.Drawing.Point(496, 684)
        Me.lbl_c_closing_costs.Name = "lbl_c_closing_costs"
        Me.lbl_c_closing_costs.Size = New System.Drawing.Size(90, 17)
        Me.lbl_c_closing_costs.TabIndex = 330
        Me.lbl_c_closing_costs.Text = "c_closing_costs:"
        Me.lbl_c_closing_costs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'c_closing_costs
        '
        Me.c_closing_costs.Location = New System.Drawing.Point(588, 681)
        Me.c_closing_costs.Name = "c_closing_costs"
        Me.c_closing_costs.Size = New System.Drawing.Size(140, 21)
        Me.c_closing_costs.TabIndex = 331
        '
        'lbl_c_r_e_tax
        '
        Me.lbl_c_r_e_tax.Location = New System.Drawing.Point(6, 711)
        Me.lbl_c_r_e_tax.Name = "lbl_c_r_e_tax"
        Me.lbl_c_r_e_tax.Size = New System.Drawing.Size(90, 17)
        Me.lbl_c_r_e_tax.TabIndex = 332
        Me.lbl_c_r_e_tax.Text = "c_r_e_tax:"
        Me.lbl_c_r_e_tax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'c_r_e_tax
        '
        Me.c_r_e_tax.Location = New System.Drawing.Point(98, 708)
        Me.c_r_e_tax.Name = "c_r_e_tax"
        Me.c_r_e_tax.Size = New System.Drawing.Size(140, 21)
        Me.c_r_e_tax.TabIndex = 333
        '
        'lbl_c_homeowners_ins
        '
        Me.lbl_c_homeowners_ins.Location = New System.Drawing.Point(251, 711)
        Me.lbl_c_homeowners_ins.Name = "lbl_c_homeowners_ins"
        Me.lbl_c_homeowners_ins.Size = New System.Drawing.Size(90, 17)
        Me.lbl_c_homeowners_ins.TabIndex = 334
        Me.lbl_c_homeowners_ins.Text = "c_homeowners_ins:"
        Me.lbl_c_homeowners_ins.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'c_homeowners_ins
        '
        Me.c_homeowners_ins.Location = New System.Drawing.Point(343, 708)
        Me.c_homeowners_ins.Name = "c_homeowners_ins"
        Me.c_homeowners_ins.Size = New System.Drawing.Size(140, 21)
        Me.c_homeowners_ins.TabIndex = 335
        '
        'lbl_c_estimate_monthly_repairs
        '
        Me.lbl_c_estimate_monthly_repairs.Location = New System.Drawing.Point(496, 711)
        Me.lbl_c_estimate_monthly_repairs.Name = "lbl_c_estimate_monthly_repairs"
        Me.lbl_c_estimate_monthly_repairs.Size = New System.Drawing.Size(90, 17)
        Me.lbl_c_estimate_monthly_repairs.TabIndex = 336
        Me.lbl_c_estimate_monthly_repairs.Text = "c_estimate_monthly_repairs:"
        Me.lbl_c_estimate_monthly_repairs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'c_estimate_monthly_repairs
        '
        Me.c_estimate_monthly_repairs.Location = New System.Drawing.Point(588, 708)
        Me.c_estimate_monthly_repairs.Name = "c_estimate_monthly_repairs"
        Me.c_estimate_monthly_repairs.Size = New System.Drawing.Size(140, 21)
        Me.c_estimate_monthly_repairs.TabIndex = 337
        '
        'lbl_c_monthly_mortgage_insurance_allowance
        '
        Me.lbl_c_monthly_mortgage_insurance_allowance.Location = New System.Drawing.Point(6, 738)
        Me.lbl_c_monthly_mortgage_insurance_allowance.Name = "lbl_c_monthly_mortgage_insurance_allowance"
        Me.lbl_c_monthly_mortgage_insurance_allowance.Size = New System.Drawing.Size(90, 17)
        Me.lbl_c_monthly_mortgage_insurance_allowance.TabIndex = 338
        Me.lbl_c_monthly_mortgage_insurance_allowance.Text = "c_monthly_mortgage_insurance_allowance:"
        Me.lbl_c_monthly_mortgage_insurance_allowance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'c_monthly_mortgage_insurance_allowance
        '
        Me.c_monthly_mortgage_insurance_allowance.Location = New System.Drawing.Point(98, 735)
        Me.c_monthly_mortgage_insurance_allowance.Name = "c_monthly_mortgage_insurance_allowance"
        Me.c_monthly_mortgage_insurance_allowance.Size = New System.Drawing.Size(140, 21)
        Me.c_monthly_mortgage_insurance_allowance.TabIndex = 339
        '
        'lbl_c_expected_monthly_rate_of_appreciation
        '
        Me.lbl_c_expected_monthly_rate_of_appreciation.Location = New System.Drawing.Point(251, 738)
        Me.lbl_c_expected_monthly_rate_of_appreciation.Name = "lbl_c_expected_monthly_rate_of_appreciation"
        Me.lbl_c_expected_monthly_rate_of_appreciation.Size = New System.Drawing.Size(90, 17)
        Me.lbl_c_expected_monthly_rate_of_appreciation.TabIndex = 340
        Me.lbl_c_expected_monthly_rate_of_appreciation.Text = "c_expected_monthly_rate_of_appreciation:"
        Me.lbl_c_expected_monthly_rate_of_appreciation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'c_expected_monthly_rate_of_appreciation
        '
        Me.c_expected_monthly_rate_of_appreciation.Location = New System.Drawing.Point(343, 735)
        Me.c_expected_monthly_rate_of_appreciation.Name = "c_expected_monthly_rate_of_appreciation"
        Me.c_expected_monthly_rate_of_appreciation.Size = New System.Drawing.Size(140, 21)
        Me.c_expected_monthly_rate_of_appreciation.TabIndex = 341
        '
        'lbl_c_rent_used
        '
        Me.lbl_c_rent_used.Location = New System.Drawing.Point(496, 738)
        Me.lbl_c_rent_used.Name = "lbl_c_rent_used"
        Me.lbl_c_rent_used.Size = New System.Drawing.Size(90, 17)
        Me.lbl_c_rent_used.TabIndex = 342
        Me.lbl_c_rent_used.Text = "c_rent_used:"
        Me.lbl_c_rent_used.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'c_rent_used
        '
        Me.c_rent_used.Location = New System.Drawing.Point(588, 735)
        Me.c_rent_used.Name = "c_rent_used"
        Me.c_rent_used.Size = New System.Drawing.Size(140, 21)
        Me.c_rent_used.TabIndex = 343
        '
        'lbl_c_expected_monthly_rate_of_return_on_investments
        '
        Me.lbl_c_expected_monthly_rate_of_return_on_investments.Location = New System.Drawing.Point(6, 765)
        Me.lbl_c_expected_monthly_rate_of_return_on_investments.Name = "lbl_c_expected_monthly_rate_of_return_on_investments"
        Me.lbl_c_expected_monthly_rate_of_return_on_investments.Size = New System.Drawing.Size(90, 17)
        Me.lbl_c_expected_monthly_rate_of_return_on_investments.TabIndex = 344
        Me.lbl_c_expected_monthly_rate_of_return_on_investments.Text = "c_expected_monthly_rate_of_return_on_investments:"
        Me.lbl_c_expected_monthly_rate_of_return_on_investments.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'c_expected_monthly_rate_of_return_on_investments
        '
        Me.c_expected_monthly_rate_of_return_on_investments.Location = New System.Drawing.Point(98, 762)
        Me.c_expected_monthly_rate_of_return_on_investments.Name = "c_expected_monthly_rate_of_return_on_investments"
        Me.c_expected_monthly_rate_of_return_on_investments.Size = New System.Drawing.Size(140, 21)
        Me.c_expected_monthly_rate_of_return_on_investments.TabIndex = 345
        '
        'lbl_monthly_difference_amt
        '
        Me.lbl_monthly_difference_amt.Location = New System.Drawing.Point(251, 765)
        Me.lbl_monthly_difference_amt.Name = "lbl_monthly_difference_amt"
        Me.lbl_monthly_difference_amt.Size = New System.Drawing.Size(90, 17)
        Me.lbl_monthly_difference_amt.TabIndex = 346
        Me.lbl_monthly_difference_amt.Text = "monthly_difference_amt:"
        Me.lbl_monthly_difference_amt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'monthly_difference_amt
        '
        Me.monthly_difference_amt.Location = New System.Drawing.Point(343, 762)
        Me.monthly_difference_amt.Name = "monthly_difference_amt"
        Me.monthly_difference_amt.Size = New System.Drawing.Size(140, 21)
        Me.monthly_difference_amt.TabIndex = 347
        '
        'lbl_txt_bh
        '
        Me.lbl_txt_bh.Location = New System.Drawing.Point(496, 765)
        Me.lbl_txt_bh.Name = "lbl_txt_bh"
        Me.lbl_txt_bh.Size = New System.Drawing.Size(90, 17)
        Me.lbl_txt_bh.TabIndex = 348
        Me.lbl_txt_bh.Text = "txt_bh:"
        Me.lbl_txt_bh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_bh
        '
        Me.txt_bh.Location = New System.Drawing.Point(588, 762)
        Me.txt_bh.Name = "txt_bh"
        Me.txt_bh.Size = New System.Drawing.Size(140, 21)
        Me.txt_bh.TabIndex = 349
        '
        'lbl_txt_buildings_name
        '
        Me.lbl_txt_buildings_name.Location = New System.Drawing.Point(6, 792)
        Me.lbl_txt_buildings_name.Name = "lbl_txt_buildings_name"
        Me.lbl_txt_buildings_name.Size = New System.Drawing.Size(90, 17)
        Me.lbl_txt_buildings_name.TabIndex = 350
        Me.lbl_txt_buildings_name.Text = "txt_buildings_name:"
        Me.lbl_txt_buildings_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_buildings_name
        '
        Me.txt_buildings_name.Location = New System.Drawing.Point(98, 789)
        Me.txt_buildings_name.Name = "txt_buildings_name"
        Me.txt_buildings_name.Size = New System.Drawing.Size(140, 21)
        Me.txt_buildings_name.TabIndex = 351
        '
        'lbl_txt_buy_land_area
        '
        Me.lbl_txt_buy_land_area.Location = New System.Drawing.Point(251, 792)
        Me.lbl_txt_buy_land_area.Name = "lbl_txt_buy_land_area"
        Me.lbl_txt_buy_land_area.Size = New System.Drawing.Size(90, 17)
        Me.lbl_txt_buy_land_area.TabIndex = 352
        Me.lbl_txt_buy_land_area.Text = "txt_buy_land_area:"
        Me.lbl_txt_buy_land_area.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_buy_land_area
        '
        Me.txt_buy_land_area.Location = New System.Drawing.Point(343, 789)
        Me.txt_buy_land_area.Name = "txt_buy_land_area"
        Me.txt_buy_land_area.Size = New System.Drawing.Size(140, 21)
        Me.txt_buy_land_area.TabIndex = 353
        '
        'lbl_txt_buy_man
        '
        Me.lbl_txt_buy_man.Location = New System.Drawing.Point(496, 792)
        Me.lbl_txt_buy_man.Name = "lbl_txt_buy_man"
        Me.lbl_txt_buy_man.Size = New System.Drawing.Size(90, 17)
        Me.lbl_txt_buy_man.TabIndex = 354
        Me.lbl_txt_buy_man.Text = "txt_buy_man:"
        Me.lbl_txt_buy_man.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_buy_man
        '
        Me.txt_buy_man.Location = New System.Drawing.Point(588, 789)
        Me.txt_buy_man.Name = "txt_buy_man"
        Me.txt_buy_man.Size = New System.Drawing.Size(140, 21)
        Me.txt_buy_man.TabIndex = 355
        '
        'lbl_txt_buy_owner_name
        '
        Me.lbl_txt_buy_owner_name.Location = New System.Drawing.Point(6, 819)
        Me.lbl_txt_buy_owner_name.Name = "lbl_txt_buy_owner_name"
        Me.lbl_txt_buy_owner_name.Size = New System.Drawing.Size(90, 17)
        Me.lbl_txt_buy_owner_name.TabIndex = 356
        Me.lbl_txt_buy_owner_name.Text = "txt_buy_owner_name:"
        Me.lbl_txt_buy_owner_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_buy_owner_name
        '
        Me.txt_buy_owner_name.Location = New System.Drawing.Point(98, 816)
        Me.txt_buy_owner_name.Name = "txt_buy_owner_name"
        Me.txt_buy_owner_name.Size = New System.Drawing.Size(140, 21)
        Me.txt_buy_owner_name.TabIndex = 357
        '
        'lbl_txt_buyer
        '
        Me.lbl_txt_buyer.Location = New System.Drawing.Point(251, 819)
        Me.lbl_txt_buyer.Name = "lbl_txt_buyer"
        Me.lbl_txt_buyer.Size = New System.Drawing.Size(90, 17)
        Me.lbl_txt_buyer.TabIndex = 358
        Me.lbl_txt_buyer.Text = "txt_buyer:"
        Me.lbl_txt_buyer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_buyer
        '
        Me.txt_buyer.Location = New System.Drawing.Point(343, 816)
        Me.txt_buyer.Name = "txt_buyer"
        Me.txt_buyer.Size = New System.Drawing.Size(140, 21)
        Me.txt_buyer.TabIndex = 359
        '
        'lbl_txt_delegate_ny
        '
        Me.lbl_txt_delegate_ny.Location = New System.Drawing.Point(496, 819)
        Me.lbl_txt_delegate_ny.Name = "lbl_txt_delegate_ny"
        Me.lbl_txt_delegate_ny.Size = New System.Drawing.Size(90, 17)
        Me.lbl_txt_delegate_ny.TabIndex = 360
        Me.lbl_txt_delegate_ny.Text = "txt_delegate_ny:"
        Me.lbl_txt_delegate_ny.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_delegate_ny
        '
        Me.txt_delegate_ny.Location = New System.Drawing.Point(588, 816)
        Me.txt_delegate_ny.Name = "txt_delegate_ny"
        Me.txt_delegate_ny.Size = New System.Drawing.Size(140, 21)
        Me.txt_delegate_ny.TabIndex = 361
        '
        'lbl_txt_fksj
        '
        Me.lbl_txt_fksj.Location = New System.Drawing.Point(6, 846)
        Me.lbl_txt_fksj.Name = "lbl_txt_fksj"
        Me.lbl_txt_fksj.Size = New System.Drawing.Size(90, 17)
        Me.lbl_txt_fksj.TabIndex = 362
        Me.lbl_txt_fksj.Text = "txt_fksj:"
        Me.lbl_txt_fksj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_fksj
        '
        Me.txt_fksj.Location = New System.Drawing.Point(98, 843)
        Me.txt_fksj.Name = "txt_fksj"
        Me.txt_fksj.Size = New System.Drawing.Size(140, 21)
        Me.txt_fksj.TabIndex = 363
        '
        'lbl_txt_hh_chengjiao_price
        '
        Me.lbl_txt_hh_chengjiao_price.Location = New System.Drawing.Point(251, 846)
        Me.lbl_txt_hh_chengjiao_price.Name = "lbl_txt_hh_chengjiao_price"
        Me.lbl_txt_hh_chengjiao_price.Size = New System.Drawing.Size(90, 17)
        Me.lbl_txt_hh_chengjiao_price.TabIndex = 364
        Me.lbl_txt_hh_chengjiao_price.Text = "txt_hh_chengjiao_price:"
        Me.lbl_txt_hh_chengjiao_price.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_hh_chengjiao_price
        '
        Me.txt_hh_chengjiao_price.Location = New System.Drawing.Point(343, 843)
        Me.txt_hh_chengjiao_price.Name = "txt_hh_chengjiao_price"
        Me.txt_hh_chengjiao_price.Size = New System.Drawing.Size(140, 21)
        Me.txt_hh_chengjiao_price.TabIndex = 365
        '
        'lbl_txt_hh_chengjiao_rate
        '
        Me.lbl_txt_hh_chengjiao_rate.Location = New System.Drawing.Point(496, 846)
        Me.lbl_txt_hh_chengjiao_rate.Name = "lbl_txt_hh_chengjiao_rate"
        Me.lbl_txt_hh_chengjiao_rate.Size = New System.Drawing.Size(90, 17)
        Me.lbl_txt_hh_chengjiao_rate.TabIndex = 366
        Me.lbl_txt_hh_chengjiao_rate.Text = "txt_hh_chengjiao_rate:"
        Me.lbl_txt_hh_chengjiao_rate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_hh_chengjiao_rate
        '
        Me.txt_hh_chengjiao_rate.Location = New System.Drawing.Point(588, 843)
        Me.txt_hh_chengjiao_rate.Name = "txt_hh_chengjiao_rate"
        Me.txt_hh_chengjiao_rate.Size = New System.Drawing.Size(140, 21)
        Me.txt_hh_chengjiao_rate.TabIndex = 367
        '
        'lbl_txt_hh_man
        '
        Me.lbl_txt_hh_man.Location = New System.Drawing.Point(6, 873)
        Me.lbl_txt_hh_man.Name = "lbl_txt_hh_man"
        Me.lbl_txt_hh_man.Size = New System.Drawing.Size(90, 17)
        Me.lbl_txt_hh_man.TabIndex = 368
        Me.lbl_txt_hh_man.Text = "txt_hh_man:"
        Me.lbl_txt_hh_man.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_hh_man
        '
        Me.txt_hh_man.Location = New System.Drawing.Point(98, 870)
        Me.txt_hh_man.Name = "txt_hh_man"
        Me.txt_hh_man.Size = New System.Drawing.Size(140, 21)
        Me.txt_hh_man.TabIndex = 369
        '
        'lbl_txt_house_code
        '
        Me.lbl_txt_house_code.Location = New System.Drawing.Point(251, 873)
        Me.lbl_txt_house_code.Name = "lbl_txt_house_code"
        Me.lbl_txt_house_code.Size = New System.Drawing.Size(90, 17)
        Me.lbl_txt_house_code.TabIndex = 370
        Me.lbl_txt_house_code.Text = "txt_house_code:"
        Me.lbl_txt_house_code.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_house_code
        '
        Me.txt_house_code.Location = New System.Drawing.Point(343, 870)
        Me.txt_house_code.Name = "txt_house_code"
        Me.txt_house_code.Size = New System.Drawing.Size(140, 21)
        Me.txt_house_code.TabIndex = 371
        '
        'lbl_txt_premium_contract_num
        '
        Me.lbl_txt_premium_contract_num.Location = New System.Drawing.Point(496, 873)
        Me.lbl_txt_premium_contract_num.Name = "lbl_txt_premium_contract_num"
        Me.lbl_txt_premium_contract_num.Size = New System.Drawing.Size(90, 17)
        Me.lbl_txt_premium_contract_num.TabIndex = 372
        Me.lbl_txt_premium_contract_num.Text = "txt_premium_contract_num:"
        Me.lbl_txt_premium_contract_num.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_premium_contract_num
        '
        Me.txt_premium_contract_num.Location = New System.Drawing.Point(588, 870)
        Me.txt_premium_contract_num.Name = "txt_premium_contract_num"
        Me.txt_premium_contract_num.Size = New System.Drawing.Size(140, 21)
        Me.txt_premium_contract_num.TabIndex = 373
        '
        'lbl_txt_premium_premium_rate
        '
        Me.lbl_txt_premium_premium_rate.Location = New System.Drawing.Point(6, 900)
        Me.lbl_txt_premium_premium_rate.Name = "lbl_txt_premium_premium_rate"
        Me.lbl_txt_premium_premium_rate.Size = New System.Drawing.Size(90, 17)
        Me.lbl_txt_premium_premium_rate.TabIndex = 374
        Me.lbl_txt_premium_premium_rate.Text = "txt_premium_premium_rate:"
        Me.lbl_txt_premium_premium_rate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_premium_premium_rate
        '
        Me.txt_premium_premium_rate.Location = New System.Drawing.Point(98, 897)
        Me.txt_premium_premium_rate.Name = "txt_premium_premium_rate"
        Me.txt_premium_premium_rate.Size = New System.Drawing.Size(140, 21)
        Me.txt_premium_premium_rate.TabIndex = 375
        '
        'lbl_txt_sale_add_price
        '
        Me.lbl_txt_sale_add_price.Location = New System.Drawing.Point(251, 900)
        Me.lbl_txt_sale_add_price.Name = "lbl_txt_sale_add_price"
        Me.lbl_txt_sale_add_price.Size = New System.Drawing.Size(90, 17)
        Me.lbl_txt_sale_add_price.TabIndex = 376
        Me.lbl_txt_sale_add_price.Text = "txt_sale_add_price:"
        Me.lbl_txt_sale_add_price.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_sale_add_price
        '
        Me.txt_sale_add_price.Location = New System.Drawing.Point(343, 897)
        Me.txt_sale_add_price.Name = "txt_sale_add_price"
        Me.txt_sale_add_price.Size = New System.Drawing.Size(140, 21)
        Me.txt_sale_add_price.TabIndex = 377
        '
        'lbl_txt_sale_main_price1
        '
        Me.lbl_txt_sale_main_price1.Location = New System.Drawing.Point(496, 900)
        Me.lbl_txt_sale_main_price1.Name = "lbl_txt_sale_main_price1"
        Me.lbl_txt_sale_main_price1.Size = New System.Drawing.Size(90, 17)
        Me.lbl_txt_sale_main_price1.TabIndex = 378
        Me.lbl_txt_sale_main_price1.Text = "txt_sale_main_price1:"
        Me.lbl_txt_sale_main_price1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_sale_main_price1
        '
        Me.txt_sale_main_price1.Location = New System.Drawing.Point(588, 897)
        Me.txt_sale_main_price1.Name = "txt_sale_main_price1"
        Me.txt_sale_main_price1.Size = New System.Drawing.Size(140, 21)
        Me.txt_sale_main_price1.TabIndex = 379
        '
        'lbl_txt_xzsj
        '
        Me.lbl_txt_xzsj.Location = New System.Drawing.Point(6, 927)
        Me.lbl_txt_xzsj.Name = "lbl_txt_xzsj"
        Me.lbl_txt_xzsj.Size = New System.Drawing.Size(90, 17)
        Me.lbl_txt_xzsj.TabIndex = 380
        Me.lbl_txt_xzsj.Text = "txt_xzsj:"
        Me.lbl_txt_xzsj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_xzsj
        '
        Me.txt_xzsj.Location = New System.Drawing.Point(98, 924)
        Me.txt_xzsj.Name = "txt_xzsj"
        Me.txt_xzsj.Size = New System.Drawing.Size(140, 21)
        Me.txt_xzsj.TabIndex = 381
        '
        'lbl_Txt_hh_fenchengbilv
        '
        Me.lbl_Txt_hh_fenchengbilv.Location = New System.Drawing.Point(251, 927)
        Me.lbl_Txt_hh_fenchengbilv.Name = "lbl_Txt_hh_fenchengbilv"
        Me.lbl_Txt_hh_fenchengbilv.Size = New System.Drawing.Size(90, 17)
        Me.lbl_Txt_hh_fenchengbilv.TabIndex = 382
        Me.lbl_Txt_hh_fenchengbilv.Text = "Txt_hh_fenchengbilv:"
        Me.lbl_Txt_hh_fenchengbilv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_hh_fenchengbilv
        '
        Me.Txt_hh_fenchengbilv.Location = New System.Drawing.Point(343, 924)
        Me.Txt_hh_fenchengbilv.Name = "Txt_hh_fenchengbilv"
        Me.Txt_hh_fenchengbilv.Size = New System.Drawing.Size(140, 21)
        Me.Txt_hh_fenchengbilv.TabIndex = 383
        '
        'lbl_Txt_premium_rate
        '
        Me.lbl_Txt_premium_rate.Location = New System.Drawing.Point(496, 927)
        Me.lbl_Txt_premium_rate.Name = "lbl_Txt_premium_rate"
        Me.lbl_Txt_premium_rate.Size = New System.Drawing.Size(90, 17)
        Me.lbl_Txt_premium_rate.TabIndex = 384
        Me.lbl_Txt_premium_rate.Text = "Txt_premium_rate:"
        Me.lbl_Txt_premium_rate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_premium_rate
        '
        Me.Txt_premium_rate.Location = New System.Drawing.Point(588, 924)
        Me.Txt_premium_rate.Name = "Txt_premium_rate"
        Me.Txt_premium_rate.Size = New System.Drawing.Size(140, 21)
        Me.Txt_premium_rate.TabIndex = 385
        '
        'rent_is_include_initial
        '
        Me.rent_is_include_initial.Location = New System.Drawing.Point(6, 951)
        Me.rent_is_include_initial.Name = "rent_is_include_initial"
        Me.rent_is_include_initial.Size = New System.Drawing.Size(150, 17)
        Me.rent_is_include_initial.TabIndex = 386
        Me.rent_is_include_initial.Text = "含初始费用"
        Me.rent_is_include_initial.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(251, 951)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(150, 17)
        Me.CheckBox6.TabIndex = 387
        Me.CheckBox6.Text = "选项6"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'lbl_Cmb_price_change
        '
        Me.lbl_Cmb_price_change.Location = New System.Drawing.Point(496, 954)
        Me.lbl_Cmb_price_change.Name = "lbl_Cmb_price_change"
        Me.lbl_Cmb_price_change.Size = New System.Drawing.Size(90, 17)
        Me.lbl_Cmb_price_change.TabIndex = 388
        Me.lbl_Cmb_price_change.Text = "价格变动:"
        Me.lbl_Cmb_price_change.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Cmb_price_change
        '
        Me.Cmb_price_change.Location = New System.Drawing.Point(588, 951)
        Me.Cmb_price_change.Name = "Cmb_price_change"
        Me.Cmb_price_change.Size = New System.Drawing.Size(140, 20)
        Me.Cmb_price_change.TabIndex = 389
        '
        'lbl_ComboBox9
        '
        Me.lbl_ComboBox9.Location = New System.Drawing.Point(6, 981)
        Me.lbl_ComboBox9.Name = "lbl_ComboBox9"
        Me.lbl_ComboBox9.Size = New System.Drawing.Size(90, 17)
        Me.lbl_ComboBox9.TabIndex = 390
        Me.lbl_ComboBox9.Text = "选项9:"
        Me.lbl_ComboBox9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox9
        '
        Me.ComboBox9.Location = New System.Drawing.Point(98, 978)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(140, 20)
        Me.ComboBox9.TabIndex = 391
        '
        'lbl_ComboBox10
        '
        Me.lbl_ComboBox10.Location = New System.Drawing.Point(251, 981)
        Me.lbl_ComboBox10.Name = "lbl_ComboBox10"
        Me.lbl_ComboBox10.Size = New System.Drawing.Size(90, 17)
        Me.lbl_ComboBox10.TabIndex = 392
        Me.lbl_ComboBox10.Text = "选项10:"
        Me.lbl_ComboBox10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox10
        '
        Me.ComboBox10.Location = New System.Drawing.Point(343, 978)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(140, 20)
        Me.ComboBox10.TabIndex = 393
        '
        'lbl_ComboBox15
        '
        Me.lbl_ComboBox15.Location = New System.Drawing.Point(496, 981)
        Me.lbl_ComboBox15.Name = "lbl_ComboBox15"
        Me.lbl_ComboBox15.Size = New System.Drawing.Size(90, 17)
        Me.lbl_ComboBox15.TabIndex = 394
        Me.lbl_ComboBox15.Text = "选项15:"
        Me.lbl_ComboBox15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox15
        '
        Me.ComboBox15.Location = New System.Drawing.Point(588, 978)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(140, 20)
        Me.ComboBox15.TabIndex = 395
        '
        'CmdSave
        '
        Me.CmdSave.Location = New System.Drawing.Point(470, 510)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(90, 24)
        Me.CmdSave.TabIndex = 396
        Me.CmdSave.Text = "保存"
        Me.CmdSave.UseVisualStyleBackColor = True
        '
        'CmdClear
        '
        Me.CmdClear.Location = New System.Drawing.Point(570, 510)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(90, 24)
        Me.CmdClear.TabIndex = 397
        Me.CmdClear.Text = "重置"
        Me.CmdClear.UseVisualStyleBackColor = True
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(670, 510)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(90, 24)
        Me.CmdClose.TabIndex = 398
        Me.CmdClose.Text = "关闭"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'lbl_deposit
        '
        Me.lbl_deposit.Location = New System.Drawing.Point(6, 1089)
        Me.lbl_deposit.Name = "lbl_deposit"
        Me.lbl_deposit.Size = New System.Drawing.Size(90, 17)
        Me.lbl_deposit.TabIndex = 400
        Me.lbl_deposit.Text = "存款:"
        Me.lbl_deposit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_deposit)
        '
        'deposit
        '
        Me.deposit.Location = New System.Drawing.Point(98, 1086)
        Me.deposit.Name = "deposit"
        Me.deposit.Size = New System.Drawing.Size(140, 21)
        Me.deposit.TabIndex = 401
        Me.TabPageOtherCalc.Controls.Add(Me.deposit)
        '
        'lbl_manege_price
        '
        Me.lbl_manege_price.Location = New System.Drawing.Point(251, 1089)
        Me.lbl_manege_price.Name = "lbl_manege_price"
        Me.lbl_manege_price.Size = New System.Drawing.Size(90, 17)
        Me.lbl_manege_price.TabIndex = 402
        Me.lbl_manege_price.Text = "管理费:"
        Me.lbl_manege_price.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TabPageOtherCalc.Controls.Add(Me.lbl_manege_price)
        '
        'manege_price
        '
        Me.manege_price.Location = New System.Drawing.Point(343, 1086)
        Me.manege_price.Name = "manege_price"
        Me.manege_price.Size = New System.Drawing.Size(140, 21)
        Me.manege_price.TabIndex = 403
        Me.TabPageOtherCalc.Controls.Add(Me.manege_price)
        '
        'Frm_Buy_Or_Rent_House
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(772, 542)
        Me.Text = "买房还是租房"
        Me.Controls.Add(Me.TabPageBuyOrRentHouse)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.CmdClear)
        Me.Controls.Add(Me.CmdClose)
        Me.Name = "Frm_Buy_Or_Rent_House"
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbChangeHouse.ResumeLayout(False)
        Me.gbChangeHouse.PerformLayout()
        Me.gbDebt.ResumeLayout(False)
        Me.gbDebt.PerformLayout()
        Me.gbBuy.ResumeLayout(False)
        Me.gbBuy.PerformLayout()
        Me.gbRentOrBuy.ResumeLayout(False)
        Me.gbRentOrBuy.PerformLayout()
        Me.TabPageOtherCalc.ResumeLayout(False)
        Me.TabPageOtherCalc.PerformLayout()
        Me.TabPageChangeHouse1.ResumeLayout(False)
        Me.TabPageChangeHouse1.PerformLayout()
        Me.TabPageBuyHouse.ResumeLayout(False)
        Me.TabPageBuyHouse.PerformLayout()
        Me.TabPageRentOrBuy.ResumeLayout(False)
        Me.TabPageRentOrBuy.PerformLayout()
        Me.TabPageBuyOrRentHouse.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents W7yMhgc9sum As System.Windows.Forms.Button
    Friend WithEvents aEMMD8RtLxB As System.Windows.Forms.Button
    Friend WithEvents FkIM8X3IQSf As System.Windows.Forms.TabPage
    Friend WithEvents UDRM8OESaZK As System.Windows.Forms.TabPage
    Friend WithEvents De2M8EbeBcr As System.Windows.Forms.TabPage
    Friend WithEvents wMAM8QmUvxT As System.Windows.Forms.TabControl
    Friend WithEvents NdsM8WnhEn6 As System.Windows.Forms.GroupBox
    Friend WithEvents DCAM8DdD2Te As System.Windows.Forms.Button
    Friend WithEvents BMRMb3CcH9P As System.Windows.Forms.Label
    Friend WithEvents nmlM8LOKqNA As System.Windows.Forms.NumericUpDown
    Friend WithEvents yGbMLopyRYR As System.Windows.Forms.Label
    Friend WithEvents x4PMbiVNQQE As System.Windows.Forms.Label
    Friend WithEvents zQNM8hVVhX0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents o4hMbaSBy3c As System.Windows.Forms.Label
    Friend WithEvents KtmMDWJqiZb As System.Windows.Forms.Label
    Friend WithEvents dWcM85M0r5y As System.Windows.Forms.NumericUpDown
    Friend WithEvents QOpM5DdGIjp As System.Windows.Forms.Label
    Friend WithEvents vogMAMXMy04 As System.Windows.Forms.Label
    Friend WithEvents A7TMdBd9BTi As System.Windows.Forms.ComboBox
    Friend WithEvents gVtM8VCEstP As System.Windows.Forms.CheckBox
    Friend WithEvents xwIM8dWloXX As System.Windows.Forms.CheckBox
    Friend WithEvents APJMDXixWox As System.Windows.Forms.Label
    Friend WithEvents JRVM8IagowJ As System.Windows.Forms.TextBox
    Friend WithEvents yg8MDLiDwed As System.Windows.Forms.Label
    Friend WithEvents WrYM8lsKb7k As System.Windows.Forms.TextBox
    Friend WithEvents HQSM18Y0Xgw As System.Windows.Forms.Label
    Friend WithEvents gxYM88aZLLc As System.Windows.Forms.TextBox
    Friend WithEvents kGLMD5EAEIq As System.Windows.Forms.Label
    Friend WithEvents wK6M8cVPfYA As System.Windows.Forms.TextBox
    Friend WithEvents TL7MjMnXSJd As System.Windows.Forms.Label
    Friend WithEvents TabPageOtherCalc As System.Windows.Forms.TabPage
    Friend WithEvents lbl_TextBox1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TextBox2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TextBox3 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TextBox4 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TextBox5 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TextBox6 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TextBox7 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TextBox8 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TextBox9 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TextBox10 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TextBox47 As System.Windows.Forms.Label
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TextBox48 As System.Windows.Forms.Label
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TextBox49 As System.Windows.Forms.Label
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TextBox50 As System.Windows.Forms.Label
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TextBox51 As System.Windows.Forms.Label
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TextBox52 As System.Windows.Forms.Label
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_for_rent_total_fee As System.Windows.Forms.Label
    Friend WithEvents for_rent_total_fee As System.Windows.Forms.TextBox
    Friend WithEvents lbl_a_avg_rent_fee As System.Windows.Forms.Label
    Friend WithEvents a_avg_rent_fee As System.Windows.Forms.TextBox
    Friend WithEvents lbl_a_house_price As System.Windows.Forms.Label
    Friend WithEvents a_house_price As System.Windows.Forms.TextBox
    Friend WithEvents lbl_a_pay_first_ratio As System.Windows.Forms.Label
    Friend WithEvents a_pay_first_ratio As System.Windows.Forms.TextBox
    Friend WithEvents lbl_a_loan_amount As System.Windows.Forms.Label
    Friend WithEvents a_loan_amount As System.Windows.Forms.TextBox
    Friend WithEvents lbl_a_loan_rate As System.Windows.Forms.Label
    Friend WithEvents a_loan_rate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_a_loan_year As System.Windows.Forms.Label
    Friend WithEvents a_loan_year As System.Windows.Forms.TextBox
    Friend WithEvents lbl_a_earn_cost_profit As System.Windows.Forms.Label
    Friend WithEvents a_earn_cost_profit As System.Windows.Forms.TextBox
    Friend WithEvents lbl_a_month_profit As System.Windows.Forms.Label
    Friend WithEvents a_month_profit As System.Windows.Forms.TextBox
    Friend WithEvents lbl_a_result As System.Windows.Forms.Label
    Friend a_result As System.Windows.Forms.TextBox
    Friend WithEvents lbl_a_month_rent As System.Windows.Forms.Label
    Friend WithEvents a_month_rent As System.Windows.Forms.TextBox
    Friend WithEvents lbl_rent_increase_rate As System.Windows.Forms.Label
    Friend WithEvents rent_increase_rate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_rent_year_c As System.Windows.Forms.Label
    Friend WithEvents rent_year_c As System.Windows.Forms.TextBox
    Friend WithEvents lbl_buy_house_price As System.Windows.Forms.Label
    Friend WithEvents buy_house_price As System.Windows.Forms.TextBox
    Friend WithEvents lbl_b_loan_ratio As System.Windows.Forms.Label
    Friend WithEvents b_loan_ratio As System.Windows.Forms.TextBox
    Friend WithEvents lbl_b_loan_rate As System.Windows.Forms.Label
    Friend WithEvents b_loan_rate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_month_loss_ratio As System.Windows.Forms.Label
    Friend WithEvents month_loss_ratio As System.Windows.Forms.TextBox
    Friend WithEvents lbl_b_first_pay As System.Windows.Forms.Label
    Friend WithEvents b_first_pay As System.Windows.Forms.TextBox
    Friend WithEvents lbl_b_month_loss As System.Windows.Forms.Label
    Friend WithEvents b_month_loss As System.Windows.Forms.TextBox
    Friend WithEvents lbl_b_loan_amount As System.Windows.Forms.Label
    Friend WithEvents b_loan_amount As System.Windows.Forms.TextBox
    Friend WithEvents lbl_b_house_cost As System.Windows.Forms.Label
    Friend WithEvents b_house_cost As System.Windows.Forms.TextBox
    Friend WithEvents lbl_b_total_cost As System.Windows.Forms.Label
    Friend WithEvents b_total_cost As System.Windows.Forms.TextBox
    Friend WithEvents lbl_b_month_pay As System.Windows.Forms.Label
    Friend WithEvents b_month_pay As System.Windows.Forms.TextBox
    Friend WithEvents lbl_pay_accumulation_fund As System.Windows.Forms.Label
    Friend WithEvents pay_accumulation_fund As System.Windows.Forms.TextBox
    Friend WithEvents lbl_b_total_interest As System.Windows.Forms.Label
    Friend WithEvents b_total_interest As System.Windows.Forms.TextBox
    Friend WithEvents lbl_b_sell_profit As System.Windows.Forms.Label
    Friend WithEvents b_sell_profit As System.Windows.Forms.TextBox
    Friend WithEvents lbl_b_sell_price As System.Windows.Forms.Label
    Friend WithEvents b_sell_price As System.Windows.Forms.TextBox
    Friend WithEvents lbl_b_buy_result As System.Windows.Forms.Label
    Friend b_buy_result As System.Windows.Forms.TextBox
    Friend WithEvents lbl_b_serve_fee As System.Windows.Forms.Label
    Friend WithEvents b_serve_fee As System.Windows.Forms.TextBox
    Friend WithEvents lbl_build_area As System.Windows.Forms.Label
    Friend WithEvents build_area As System.Windows.Forms.TextBox
    Friend WithEvents lbl_serve_price_ratio As System.Windows.Forms.Label
    Friend WithEvents serve_price_ratio As System.Windows.Forms.TextBox
    Friend WithEvents lbl_b_month_total As System.Windows.Forms.Label
    Friend WithEvents b_month_total As System.Windows.Forms.TextBox
    Friend WithEvents lbl_b_debt_result As System.Windows.Forms.Label
    Friend b_debt_result As System.Windows.Forms.TextBox
    Friend WithEvents lbl_b_pay_debt_type As System.Windows.Forms.Label
    Friend WithEvents b_pay_debt_type As System.Windows.Forms.TextBox
    Friend WithEvents lbl_b_h_total_a_amt As System.Windows.Forms.Label
    Friend WithEvents b_h_total_a_amt As System.Windows.Forms.TextBox
    Friend WithEvents lbl_b_name_a_amt As System.Windows.Forms.Label
    Friend WithEvents b_name_a_amt As System.Windows.Forms.TextBox
    Friend WithEvents lbl_middle_relationship_amt As System.Windows.Forms.Label
    Friend WithEvents middle_relationship_amt As System.Windows.Forms.TextBox
    Friend WithEvents lbl_b_down_pmt_amt As System.Windows.Forms.Label
    Friend WithEvents b_down_pmt_amt As System.Windows.Forms.TextBox
    Friend WithEvents lbl_b_closing_costs_amt As System.Windows.Forms.Label
    Friend WithEvents b_closing_costs_amt As System.Windows.Forms.TextBox
    Friend WithEvents lbl_b_moving_amt As System.Windows.Forms.Label
    Friend WithEvents b_moving_amt As System.Windows.Forms.TextBox
    Friend WithEvents lbl_b_renovation_amt As System.Windows.Forms.Label
    Friend WithEvents b_renovation_amt As System.Windows.Forms.TextBox
    Friend WithEvents lbl_lowest_price_amt As System.Windows.Forms.Label
    Friend WithEvents lowest_price_amt As System.Windows.Forms.TextBox
    Friend WithEvents lbl_highest_price_amt As System.Windows.Forms.Label
    Friend WithEvents highest_price_amt As System.Windows.Forms.TextBox
    Friend WithEvents lbl_c_interest As System.Windows.Forms.Label
    Friend WithEvents c_interest As System.Windows.Forms.TextBox
    Friend WithEvents lbl_c_invest_amount As System.Windows.Forms.Label
    Friend WithEvents c_invest_amount As System.Windows.Forms.TextBox
    Friend WithEvents lbl_build_object_code As System.Windows.Forms.Label
    Friend WithEvents build_object_code As System.Windows.Forms.TextBox
    Friend WithEvents lbl_pay_bank_interest_percent As System.Windows.Forms.Label
    Friend WithEvents pay_bank_interest_percent As System.Windows.Forms.TextBox
    Friend WithEvents lbl_c_total As System.Windows.Forms.Label
    Friend WithEvents c_total As System.Windows.Forms.TextBox
    Friend WithEvents lbl_c_invest_rate As System.Windows.Forms.Label
    Friend WithEvents c_invest_rate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_c_year_amount As System.Windows.Forms.Label
    Friend WithEvents c_year_amount As System.Windows.Forms.TextBox
    Friend WithEvents lbl_c_year_ratio As System.Windows.Forms.Label
    Friend WithEvents c_year_ratio As System.Windows.Forms.TextBox
    Friend WithEvents lbl_c_profit As System.Windows.Forms.Label
    Friend WithEvents c_profit As System.Windows.Forms.TextBox
    Friend WithEvents lbl_main_rent_head As System.Windows.Forms.Label
    Friend WithEvents main_rent_head As System.Windows.Forms.TextBox
    Friend WithEvents lbl_object_modify_percent As System.Windows.Forms.Label
    Friend WithEvents object_modify_percent As System.Windows.Forms.TextBox
    Friend WithEvents lbl_c_cost As System.Windows.Forms.Label
    Friend WithEvents c_cost As System.Windows.Forms.TextBox
    Friend WithEvents lbl_c_net As System.Windows.Forms.Label
    Friend WithEvents c_net As System.Windows.Forms.TextBox
    Friend WithEvents lbl_c_balance As System.Windows.Forms.Label
    Friend WithEvents c_balance As System.Windows.Forms.TextBox
    Friend WithEvents lbl_c_base_amount As System.Windows.Forms.Label
    Friend WithEvents c_base_amount As System.Windows.Forms.TextBox
    Friend WithEvents lbl_month_rent As System.Windows.Forms.Label
    Friend WithEvents month_rent As System.Windows.Forms.TextBox
    Friend WithEvents lbl_c_compare As System.Windows.Forms.Label
    Friend WithEvents c_compare As System.Windows.Forms.TextBox
    Friend WithEvents lbl_c_result As System.Windows.Forms.Label
    Friend c_result As System.Windows.Forms.TextBox
    Friend WithEvents lbl_c_closing_costs As System.Windows.Forms.Label
    Friend WithEvents c_closing_costs As System.Windows.Forms.TextBox
    Friend WithEvents lbl_c_r_e_tax As System.Windows.Forms.Label
    Friend WithEvents c_r_e_tax As System.Windows.Forms.TextBox
    Friend WithEvents lbl_c_homeowners_ins As System.Windows.Forms.Label
    Friend WithEvents c_homeowners_ins As System.Windows.Forms.TextBox
    Friend WithEvents lbl_c_estimate_monthly_repairs As System.Windows.Forms.Label
    Friend WithEvents c_estimate_monthly_repairs As System.Windows.Forms.TextBox
    Friend WithEvents lbl_c_monthly_mortgage_insurance_allowance As System.Windows.Forms.Label
    Friend WithEvents c_monthly_mortgage_insurance_allowance As System.Windows.Forms.TextBox
    Friend WithEvents lbl_c_expected_monthly_rate_of_appreciation As System.Windows.Forms.Label
    Friend WithEvents c_expected_monthly_rate_of_appreciation As System.Windows.Forms.TextBox
    Friend WithEvents lbl_c_rent_used As System.Windows.Forms.Label
    Friend WithEvents c_rent_used As System.Windows.Forms.TextBox
    Friend WithEvents lbl_c_expected_monthly_rate_of_return_on_investments As System.Windows.Forms.Label
    Friend WithEvents c_expected_monthly_rate_of_return_on_investments As System.Windows.Forms.TextBox
    Friend WithEvents lbl_monthly_difference_amt As System.Windows.Forms.Label
    Friend WithEvents monthly_difference_amt As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt_bh As System.Windows.Forms.Label
    Friend WithEvents txt_bh As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt_buildings_name As System.Windows.Forms.Label
    Friend WithEvents txt_buildings_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt_buy_land_area As System.Windows.Forms.Label
    Friend WithEvents txt_buy_land_area As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt_buy_man As System.Windows.Forms.Label
    Friend WithEvents txt_buy_man As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt_buy_owner_name As System.Windows.Forms.Label
    Friend WithEvents txt_buy_owner_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt_buyer As System.Windows.Forms.Label
    Friend WithEvents txt_buyer As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt_delegate_ny As System.Windows.Forms.Label
    Friend WithEvents txt_delegate_ny As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt_fksj As System.Windows.Forms.Label
    Friend WithEvents txt_fksj As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt_hh_chengjiao_price As System.Windows.Forms.Label
    Friend WithEvents txt_hh_chengjiao_price As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt_hh_chengjiao_rate As System.Windows.Forms.Label
    Friend WithEvents txt_hh_chengjiao_rate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt_hh_man As System.Windows.Forms.Label
    Friend WithEvents txt_hh_man As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt_house_code As System.Windows.Forms.Label
    Friend WithEvents txt_house_code As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt_premium_contract_num As System.Windows.Forms.Label
    Friend WithEvents txt_premium_contract_num As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt_premium_premium_rate As System.Windows.Forms.Label
    Friend WithEvents txt_premium_premium_rate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt_sale_add_price As System.Windows.Forms.Label
    Friend WithEvents txt_sale_add_price As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt_sale_main_price1 As System.Windows.Forms.Label
    Friend WithEvents txt_sale_main_price1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt_xzsj As System.Windows.Forms.Label
    Friend WithEvents txt_xzsj As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Txt_hh_fenchengbilv As System.Windows.Forms.Label
    Friend WithEvents Txt_hh_fenchengbilv As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Txt_premium_rate As System.Windows.Forms.Label
    Friend WithEvents Txt_premium_rate As System.Windows.Forms.TextBox
    Friend WithEvents rent_is_include_initial As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Cmb_price_change As System.Windows.Forms.Label
    Friend WithEvents Cmb_price_change As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ComboBox9 As System.Windows.Forms.Label
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ComboBox10 As System.Windows.Forms.Label
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ComboBox15 As System.Windows.Forms.Label
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_deposit As System.Windows.Forms.Label
    Friend WithEvents deposit As System.Windows.Forms.TextBox
    Friend WithEvents lbl_manege_price As System.Windows.Forms.Label
    Friend WithEvents manege_price As System.Windows.Forms.TextBox
End Class
