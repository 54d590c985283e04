<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Bank_Debt_Analysis
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tpDebtCalc = New System.Windows.Forms.TabControl()
        Me.tbDebtCalc = New System.Windows.Forms.TabPage()
        Me.gbStyle = New System.Windows.Forms.GroupBox()
        Me.rbDengBenXi = New System.Windows.Forms.RadioButton()
        Me.rbDengBenJin = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbQuareUnitCalc = New System.Windows.Forms.RadioButton()
        Me.rbDebtAmtCalc = New System.Windows.Forms.RadioButton()
        Me.gbDebtInfo = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtUnitAmt = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtQuare = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtMortgageRate = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtDebtTotalAmt = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtMortgageYear = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDebtRate = New System.Windows.Forms.TextBox()
        Me.LabelSubject = New System.Windows.Forms.Label()
        Me.txtDebtAmt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFirstAmt = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFactDebtAmt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDebtPeriod = New System.Windows.Forms.TextBox()
        Me.lb_PM = New System.Windows.Forms.Label()
        Me.txtPerMonthPaymentPrincipal = New System.Windows.Forms.TextBox()
        Me.lb_PM_1 = New System.Windows.Forms.Label()
        Me.txtPerMonthPaymentInterest = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtDividedTotalPayment = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDividedTotalInterest = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPerMonthPayment = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtPerYearPayment = New System.Windows.Forms.TextBox()
        Me.CmdCalculate = New System.Windows.Forms.Button()
        Me.CmdReset = New System.Windows.Forms.Button()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.tpBuyPowerCalc = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtHuanKuaiYear = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtCurrCapital = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtMonthIncome = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtFixedPayout = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtHouseUnit = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtHouseTotalAmt = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtHouseQuare = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.CmdCalc_1 = New System.Windows.Forms.Button()
        Me.CmdReset_1 = New System.Windows.Forms.Button()
        Me.CmdClose_1 = New System.Windows.Forms.Button()
        Me.tpPaybackCalc = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtAgoDebt = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtAgoDebtYear = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtYearRate = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.dtpFirstDate = New System.Windows.Forms.DateTimePicker()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.dtpAdvanceDate = New System.Windows.Forms.DateTimePicker()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtAmt = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rbOnePay = New System.Windows.Forms.RadioButton()
        Me.rbPartPay = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rbChangeAmt = New System.Windows.Forms.RadioButton()
        Me.rbChangePeriod = New System.Windows.Forms.RadioButton()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txtAgoMonthAmt = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtLastPayPeriod = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txtPayTotalAmt = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtPayInterest = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtCurrMonthOnePay = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtPayMonthAmtOnNextMonth = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.txtSpareInterest = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txtNewPayPeriod = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtCalcResultTip = New System.Windows.Forms.TextBox()
        Me.CmdCalc_2 = New System.Windows.Forms.Button()
        Me.CmdReset_2 = New System.Windows.Forms.Button()
        Me.CmdClose_2 = New System.Windows.Forms.Button()
        Me.tpTaxCalc = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.txtUnit = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.txtHouseSqare_1 = New System.Windows.Forms.TextBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.txtHouseAmt = New System.Windows.Forms.TextBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.txtYinHuaTax = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.txtGongZhengFee = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.txtHouseTax = New System.Windows.Forms.TextBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.txtHouseBuyFee = New System.Windows.Forms.TextBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.txtPropertyRightFee = New System.Windows.Forms.TextBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.txtTotalFee = New System.Windows.Forms.TextBox()
        Me.CmdCalc_3 = New System.Windows.Forms.Button()
        Me.CmdReset_3 = New System.Windows.Forms.Button()
        Me.CmdClose_3 = New System.Windows.Forms.Button()
        Me.myToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.tpDebtCalc.SuspendLayout()
        Me.tbDebtCalc.SuspendLayout()
        Me.gbStyle.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gbDebtInfo.SuspendLayout()
        Me.tpBuyPowerCalc.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tpPaybackCalc.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.tpTaxCalc.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'tpDebtCalc
        '
        Me.tpDebtCalc.Controls.Add(Me.tbDebtCalc)
        Me.tpDebtCalc.Controls.Add(Me.tpBuyPowerCalc)
        Me.tpDebtCalc.Controls.Add(Me.tpPaybackCalc)
        Me.tpDebtCalc.Controls.Add(Me.tpTaxCalc)
        Me.tpDebtCalc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpDebtCalc.Location = New System.Drawing.Point(0, 0)
        Me.tpDebtCalc.Name = "tpDebtCalc"
        Me.tpDebtCalc.SelectedIndex = 0
        Me.tpDebtCalc.Size = New System.Drawing.Size(640, 436)
        Me.tpDebtCalc.TabIndex = 0
        '
        'tbDebtCalc
        '
        Me.tbDebtCalc.Controls.Add(Me.gbStyle)
        Me.tbDebtCalc.Controls.Add(Me.GroupBox1)
        Me.tbDebtCalc.Controls.Add(Me.gbDebtInfo)
        Me.tbDebtCalc.Controls.Add(Me.CmdCalculate)
        Me.tbDebtCalc.Controls.Add(Me.CmdReset)
        Me.tbDebtCalc.Controls.Add(Me.CmdClose)
        Me.tbDebtCalc.Location = New System.Drawing.Point(4, 22)
        Me.tbDebtCalc.Name = "tbDebtCalc"
        Me.tbDebtCalc.Padding = New System.Windows.Forms.Padding(3)
        Me.tbDebtCalc.Size = New System.Drawing.Size(632, 410)
        Me.tbDebtCalc.TabIndex = 1
        Me.tbDebtCalc.Text = "贷款计算"
        Me.tbDebtCalc.UseVisualStyleBackColor = True
        '
        'gbStyle
        '
        Me.gbStyle.Controls.Add(Me.rbDengBenXi)
        Me.gbStyle.Controls.Add(Me.rbDengBenJin)
        Me.gbStyle.Location = New System.Drawing.Point(12, 8)
        Me.gbStyle.Name = "gbStyle"
        Me.gbStyle.Size = New System.Drawing.Size(300, 48)
        Me.gbStyle.TabIndex = 2
        Me.gbStyle.Text = "还款方式"
        '
        'rbDengBenXi
        '
        Me.rbDengBenXi.AutoSize = True
        Me.rbDengBenXi.Checked = True
        Me.rbDengBenXi.Location = New System.Drawing.Point(16, 20)
        Me.rbDengBenXi.Name = "rbDengBenXi"
        Me.rbDengBenXi.TabIndex = 3
        Me.rbDengBenXi.Text = "等额本息"
        Me.rbDengBenXi.UseVisualStyleBackColor = True
        '
        'rbDengBenJin
        '
        Me.rbDengBenJin.AutoSize = True
        Me.rbDengBenJin.Location = New System.Drawing.Point(150, 20)
        Me.rbDengBenJin.Name = "rbDengBenJin"
        Me.rbDengBenJin.TabIndex = 4
        Me.rbDengBenJin.Text = "等额本金"
        Me.rbDengBenJin.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbQuareUnitCalc)
        Me.GroupBox1.Controls.Add(Me.rbDebtAmtCalc)
        Me.GroupBox1.Location = New System.Drawing.Point(320, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(300, 48)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.Text = "计算方式"
        '
        'rbQuareUnitCalc
        '
        Me.rbQuareUnitCalc.AutoSize = True
        Me.rbQuareUnitCalc.Checked = True
        Me.rbQuareUnitCalc.Location = New System.Drawing.Point(16, 20)
        Me.rbQuareUnitCalc.Name = "rbQuareUnitCalc"
        Me.rbQuareUnitCalc.TabIndex = 6
        Me.rbQuareUnitCalc.Text = "按单价、面积计算"
        Me.rbQuareUnitCalc.UseVisualStyleBackColor = True
        '
        'rbDebtAmtCalc
        '
        Me.rbDebtAmtCalc.AutoSize = True
        Me.rbDebtAmtCalc.Location = New System.Drawing.Point(160, 20)
        Me.rbDebtAmtCalc.Name = "rbDebtAmtCalc"
        Me.rbDebtAmtCalc.TabIndex = 7
        Me.rbDebtAmtCalc.Text = "按贷款总额计算"
        Me.rbDebtAmtCalc.UseVisualStyleBackColor = True
        '
        'gbDebtInfo
        '
        Me.gbDebtInfo.Controls.Add(Me.Label18)
        Me.gbDebtInfo.Controls.Add(Me.txtUnitAmt)
        Me.gbDebtInfo.Controls.Add(Me.Label19)
        Me.gbDebtInfo.Controls.Add(Me.txtQuare)
        Me.gbDebtInfo.Controls.Add(Me.Label22)
        Me.gbDebtInfo.Controls.Add(Me.txtMortgageRate)
        Me.gbDebtInfo.Controls.Add(Me.Label23)
        Me.gbDebtInfo.Controls.Add(Me.txtDebtTotalAmt)
        Me.gbDebtInfo.Controls.Add(Me.Label25)
        Me.gbDebtInfo.Controls.Add(Me.txtMortgageYear)
        Me.gbDebtInfo.Controls.Add(Me.Label4)
        Me.gbDebtInfo.Controls.Add(Me.txtDebtRate)
        Me.gbDebtInfo.Controls.Add(Me.LabelSubject)
        Me.gbDebtInfo.Controls.Add(Me.txtDebtAmt)
        Me.gbDebtInfo.Controls.Add(Me.Label2)
        Me.gbDebtInfo.Controls.Add(Me.txtFirstAmt)
        Me.gbDebtInfo.Controls.Add(Me.Label3)
        Me.gbDebtInfo.Controls.Add(Me.txtFactDebtAmt)
        Me.gbDebtInfo.Controls.Add(Me.Label5)
        Me.gbDebtInfo.Controls.Add(Me.txtDebtPeriod)
        Me.gbDebtInfo.Controls.Add(Me.lb_PM)
        Me.gbDebtInfo.Controls.Add(Me.txtPerMonthPaymentPrincipal)
        Me.gbDebtInfo.Controls.Add(Me.lb_PM_1)
        Me.gbDebtInfo.Controls.Add(Me.txtPerMonthPaymentInterest)
        Me.gbDebtInfo.Controls.Add(Me.Label14)
        Me.gbDebtInfo.Controls.Add(Me.txtDividedTotalPayment)
        Me.gbDebtInfo.Controls.Add(Me.Label7)
        Me.gbDebtInfo.Controls.Add(Me.txtDividedTotalInterest)
        Me.gbDebtInfo.Controls.Add(Me.Label6)
        Me.gbDebtInfo.Controls.Add(Me.txtPerMonthPayment)
        Me.gbDebtInfo.Controls.Add(Me.Label10)
        Me.gbDebtInfo.Controls.Add(Me.txtPerYearPayment)
        Me.gbDebtInfo.Location = New System.Drawing.Point(12, 60)
        Me.gbDebtInfo.Name = "gbDebtInfo"
        Me.gbDebtInfo.Size = New System.Drawing.Size(608, 310)
        Me.gbDebtInfo.TabIndex = 8
        Me.gbDebtInfo.Text = "贷款信息"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(6, 23)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(110, 17)
        Me.Label18.TabIndex = 9
        Me.Label18.Text = "单价(元/平方米)"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUnitAmt
        '
        Me.txtUnitAmt.Location = New System.Drawing.Point(119, 20)
        Me.txtUnitAmt.Name = "txtUnitAmt"
        Me.txtUnitAmt.Size = New System.Drawing.Size(170, 21)
        Me.txtUnitAmt.TabIndex = 10
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 50)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(110, 17)
        Me.Label19.TabIndex = 11
        Me.Label19.Text = "面积(平方米)"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtQuare
        '
        Me.txtQuare.Location = New System.Drawing.Point(119, 47)
        Me.txtQuare.Name = "txtQuare"
        Me.txtQuare.Size = New System.Drawing.Size(170, 21)
        Me.txtQuare.TabIndex = 12
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(6, 77)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(110, 17)
        Me.Label22.TabIndex = 13
        Me.Label22.Text = "按揭成数"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMortgageRate
        '
        Me.txtMortgageRate.FormattingEnabled = True
        Me.txtMortgageRate.Items.AddRange(New Object() {"1成", "2成", "3成", "4成", "5成", "6成", "7成", "8成", "9成"})
        Me.txtMortgageRate.Location = New System.Drawing.Point(119, 74)
        Me.txtMortgageRate.Name = "txtMortgageRate"
        Me.txtMortgageRate.Size = New System.Drawing.Size(170, 21)
        Me.txtMortgageRate.TabIndex = 14
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(6, 104)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(110, 17)
        Me.Label23.TabIndex = 15
        Me.Label23.Text = "贷款总额(万元)"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDebtTotalAmt
        '
        Me.txtDebtTotalAmt.Location = New System.Drawing.Point(119, 101)
        Me.txtDebtTotalAmt.Name = "txtDebtTotalAmt"
        Me.txtDebtTotalAmt.Size = New System.Drawing.Size(170, 21)
        Me.txtDebtTotalAmt.TabIndex = 16
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(6, 131)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(110, 17)
        Me.Label25.TabIndex = 17
        Me.Label25.Text = "按揭年数"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMortgageYear
        '
        Me.txtMortgageYear.FormattingEnabled = True
        Me.txtMortgageYear.Items.AddRange(New Object() {"1年", "2年", "3年", "4年", "5年", "6年", "7年", "8年", "9年", "10年", "11年", "12年", "13年", "14年", "15年", "16年", "17年", "18年", "19年", "20年", "21年", "22年", "23年", "24年", "25年", "26年", "27年", "28年", "29年", "30年"})
        Me.txtMortgageYear.Location = New System.Drawing.Point(119, 128)
        Me.txtMortgageYear.Name = "txtMortgageYear"
        Me.txtMortgageYear.Size = New System.Drawing.Size(170, 21)
        Me.txtMortgageYear.TabIndex = 18
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 158)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 17)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "年利率"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDebtRate
        '
        Me.txtDebtRate.Location = New System.Drawing.Point(119, 155)
        Me.txtDebtRate.Name = "txtDebtRate"
        Me.txtDebtRate.Size = New System.Drawing.Size(170, 21)
        Me.txtDebtRate.TabIndex = 20
        '
        'LabelSubject
        '
        Me.LabelSubject.Location = New System.Drawing.Point(6, 185)
        Me.LabelSubject.Name = "LabelSubject"
        Me.LabelSubject.Size = New System.Drawing.Size(110, 17)
        Me.LabelSubject.TabIndex = 21
        Me.LabelSubject.Text = "房款总额(元)"
        Me.LabelSubject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDebtAmt
        '
        Me.txtDebtAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtDebtAmt.Location = New System.Drawing.Point(119, 182)
        Me.txtDebtAmt.Name = "txtDebtAmt"
        Me.txtDebtAmt.ReadOnly = True
        Me.txtDebtAmt.Size = New System.Drawing.Size(170, 21)
        Me.txtDebtAmt.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(296, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 17)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "首付款(元)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFirstAmt
        '
        Me.txtFirstAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtFirstAmt.Location = New System.Drawing.Point(409, 20)
        Me.txtFirstAmt.Name = "txtFirstAmt"
        Me.txtFirstAmt.ReadOnly = True
        Me.txtFirstAmt.Size = New System.Drawing.Size(170, 21)
        Me.txtFirstAmt.TabIndex = 24
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(296, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 17)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "贷款总额(元)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFactDebtAmt
        '
        Me.txtFactDebtAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtFactDebtAmt.Location = New System.Drawing.Point(409, 47)
        Me.txtFactDebtAmt.Name = "txtFactDebtAmt"
        Me.txtFactDebtAmt.ReadOnly = True
        Me.txtFactDebtAmt.Size = New System.Drawing.Size(170, 21)
        Me.txtFactDebtAmt.TabIndex = 26
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(296, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 17)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "还款月数"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDebtPeriod
        '
        Me.txtDebtPeriod.BackColor = System.Drawing.SystemColors.Info
        Me.txtDebtPeriod.Location = New System.Drawing.Point(409, 74)
        Me.txtDebtPeriod.Name = "txtDebtPeriod"
        Me.txtDebtPeriod.ReadOnly = True
        Me.txtDebtPeriod.Size = New System.Drawing.Size(170, 21)
        Me.txtDebtPeriod.TabIndex = 28
        '
        'lb_PM
        '
        Me.lb_PM.Location = New System.Drawing.Point(296, 104)
        Me.lb_PM.Name = "lb_PM"
        Me.lb_PM.Size = New System.Drawing.Size(110, 17)
        Me.lb_PM.TabIndex = 29
        Me.lb_PM.Text = "每月本金(元)"
        Me.lb_PM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPerMonthPaymentPrincipal
        '
        Me.txtPerMonthPaymentPrincipal.BackColor = System.Drawing.SystemColors.Info
        Me.txtPerMonthPaymentPrincipal.Location = New System.Drawing.Point(409, 101)
        Me.txtPerMonthPaymentPrincipal.Name = "txtPerMonthPaymentPrincipal"
        Me.txtPerMonthPaymentPrincipal.ReadOnly = True
        Me.txtPerMonthPaymentPrincipal.Size = New System.Drawing.Size(170, 21)
        Me.txtPerMonthPaymentPrincipal.TabIndex = 30
        '
        'lb_PM_1
        '
        Me.lb_PM_1.Location = New System.Drawing.Point(296, 131)
        Me.lb_PM_1.Name = "lb_PM_1"
        Me.lb_PM_1.Size = New System.Drawing.Size(110, 17)
        Me.lb_PM_1.TabIndex = 31
        Me.lb_PM_1.Text = "首月利息(元)"
        Me.lb_PM_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPerMonthPaymentInterest
        '
        Me.txtPerMonthPaymentInterest.BackColor = System.Drawing.SystemColors.Info
        Me.txtPerMonthPaymentInterest.Location = New System.Drawing.Point(409, 128)
        Me.txtPerMonthPaymentInterest.Name = "txtPerMonthPaymentInterest"
        Me.txtPerMonthPaymentInterest.ReadOnly = True
        Me.txtPerMonthPaymentInterest.Size = New System.Drawing.Size(170, 21)
        Me.txtPerMonthPaymentInterest.TabIndex = 32
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(296, 158)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(110, 17)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "还款总额(元)"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDividedTotalPayment
        '
        Me.txtDividedTotalPayment.BackColor = System.Drawing.SystemColors.Info
        Me.txtDividedTotalPayment.Location = New System.Drawing.Point(409, 155)
        Me.txtDividedTotalPayment.Name = "txtDividedTotalPayment"
        Me.txtDividedTotalPayment.ReadOnly = True
        Me.txtDividedTotalPayment.Size = New System.Drawing.Size(170, 21)
        Me.txtDividedTotalPayment.TabIndex = 34
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(296, 185)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 17)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "支付利息(元)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDividedTotalInterest
        '
        Me.txtDividedTotalInterest.BackColor = System.Drawing.SystemColors.Info
        Me.txtDividedTotalInterest.Location = New System.Drawing.Point(409, 182)
        Me.txtDividedTotalInterest.Name = "txtDividedTotalInterest"
        Me.txtDividedTotalInterest.ReadOnly = True
        Me.txtDividedTotalInterest.Size = New System.Drawing.Size(170, 21)
        Me.txtDividedTotalInterest.TabIndex = 36
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 218)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 17)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "月均还款(元)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPerMonthPayment
        '
        Me.txtPerMonthPayment.BackColor = System.Drawing.SystemColors.Info
        Me.txtPerMonthPayment.Location = New System.Drawing.Point(119, 215)
        Me.txtPerMonthPayment.Multiline = True
        Me.txtPerMonthPayment.Name = "txtPerMonthPayment"
        Me.txtPerMonthPayment.ReadOnly = True
        Me.txtPerMonthPayment.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPerMonthPayment.Size = New System.Drawing.Size(170, 85)
        Me.txtPerMonthPayment.TabIndex = 38
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(306, 218)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 17)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "年还款(元)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPerYearPayment
        '
        Me.txtPerYearPayment.BackColor = System.Drawing.SystemColors.Info
        Me.txtPerYearPayment.Location = New System.Drawing.Point(419, 215)
        Me.txtPerYearPayment.Multiline = True
        Me.txtPerYearPayment.Name = "txtPerYearPayment"
        Me.txtPerYearPayment.ReadOnly = True
        Me.txtPerYearPayment.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPerYearPayment.Size = New System.Drawing.Size(170, 85)
        Me.txtPerYearPayment.TabIndex = 40
        '
        'CmdCalculate
        '
        Me.CmdCalculate.Location = New System.Drawing.Point(383, 378)
        Me.CmdCalculate.Name = "CmdCalculate"
        Me.CmdCalculate.Size = New System.Drawing.Size(75, 25)
        Me.CmdCalculate.TabIndex = 41
        Me.CmdCalculate.Text = "计算"
        Me.CmdCalculate.UseVisualStyleBackColor = True
        '
        'CmdReset
        '
        Me.CmdReset.Location = New System.Drawing.Point(464, 378)
        Me.CmdReset.Name = "CmdReset"
        Me.CmdReset.Size = New System.Drawing.Size(75, 25)
        Me.CmdReset.TabIndex = 42
        Me.CmdReset.Text = "重置"
        Me.CmdReset.UseVisualStyleBackColor = True
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(545, 378)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(75, 25)
        Me.CmdClose.TabIndex = 43
        Me.CmdClose.Text = "关闭"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'tpBuyPowerCalc
        '
        Me.tpBuyPowerCalc.Controls.Add(Me.GroupBox2)
        Me.tpBuyPowerCalc.Controls.Add(Me.CmdCalc_1)
        Me.tpBuyPowerCalc.Controls.Add(Me.CmdReset_1)
        Me.tpBuyPowerCalc.Controls.Add(Me.CmdClose_1)
        Me.tpBuyPowerCalc.Location = New System.Drawing.Point(4, 22)
        Me.tpBuyPowerCalc.Name = "tpBuyPowerCalc"
        Me.tpBuyPowerCalc.Padding = New System.Windows.Forms.Padding(3)
        Me.tpBuyPowerCalc.Size = New System.Drawing.Size(632, 410)
        Me.tpBuyPowerCalc.TabIndex = 44
        Me.tpBuyPowerCalc.Text = "购房能力评估"
        Me.tpBuyPowerCalc.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtHuanKuaiYear)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtCurrCapital)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtMonthIncome)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.txtFixedPayout)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtHouseUnit)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.txtHouseTotalAmt)
        Me.GroupBox2.Controls.Add(Me.Label43)
        Me.GroupBox2.Controls.Add(Me.txtHouseQuare)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(608, 300)
        Me.GroupBox2.TabIndex = 45
        Me.GroupBox2.Text = "家庭情况"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(130, 17)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "还款年限"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHuanKuaiYear
        '
        Me.txtHuanKuaiYear.FormattingEnabled = True
        Me.txtHuanKuaiYear.Items.AddRange(New Object() {"1年", "2年", "3年", "4年", "5年", "6年", "7年", "8年", "9年", "10年", "11年", "12年", "13年", "14年", "15年", "16年", "17年", "18年", "19年", "20年", "21年", "22年", "23年", "24年", "25年", "26年", "27年", "28年", "29年", "30年"})
        Me.txtHuanKuaiYear.Location = New System.Drawing.Point(139, 20)
        Me.txtHuanKuaiYear.Name = "txtHuanKuaiYear"
        Me.txtHuanKuaiYear.Size = New System.Drawing.Size(170, 21)
        Me.txtHuanKuaiYear.TabIndex = 47
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(6, 50)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(130, 17)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "现有可用资金(元)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCurrCapital
        '
        Me.txtCurrCapital.Location = New System.Drawing.Point(139, 47)
        Me.txtCurrCapital.Name = "txtCurrCapital"
        Me.txtCurrCapital.Size = New System.Drawing.Size(170, 21)
        Me.txtCurrCapital.TabIndex = 49
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 77)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(130, 17)
        Me.Label12.TabIndex = 50
        Me.Label12.Text = "家庭月收入(元)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMonthIncome
        '
        Me.txtMonthIncome.Location = New System.Drawing.Point(139, 74)
        Me.txtMonthIncome.Name = "txtMonthIncome"
        Me.txtMonthIncome.Size = New System.Drawing.Size(170, 21)
        Me.txtMonthIncome.TabIndex = 51
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 104)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(130, 17)
        Me.Label13.TabIndex = 52
        Me.Label13.Text = "家庭月固定支出(元)"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFixedPayout
        '
        Me.txtFixedPayout.Location = New System.Drawing.Point(139, 101)
        Me.txtFixedPayout.Name = "txtFixedPayout"
        Me.txtFixedPayout.Size = New System.Drawing.Size(170, 21)
        Me.txtFixedPayout.TabIndex = 53
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(6, 131)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(130, 17)
        Me.Label15.TabIndex = 54
        Me.Label15.Text = "期望单价(元/平方米)"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHouseUnit
        '
        Me.txtHouseUnit.Location = New System.Drawing.Point(139, 128)
        Me.txtHouseUnit.Name = "txtHouseUnit"
        Me.txtHouseUnit.Size = New System.Drawing.Size(170, 21)
        Me.txtHouseUnit.TabIndex = 55
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(6, 158)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(130, 17)
        Me.Label34.TabIndex = 56
        Me.Label34.Text = "可购房总价(元)"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHouseTotalAmt
        '
        Me.txtHouseTotalAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtHouseTotalAmt.Location = New System.Drawing.Point(139, 155)
        Me.txtHouseTotalAmt.Name = "txtHouseTotalAmt"
        Me.txtHouseTotalAmt.ReadOnly = True
        Me.txtHouseTotalAmt.Size = New System.Drawing.Size(170, 21)
        Me.txtHouseTotalAmt.TabIndex = 57
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(6, 185)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(130, 17)
        Me.Label43.TabIndex = 58
        Me.Label43.Text = "可购房面积(平方米)"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHouseQuare
        '
        Me.txtHouseQuare.BackColor = System.Drawing.SystemColors.Info
        Me.txtHouseQuare.Location = New System.Drawing.Point(139, 182)
        Me.txtHouseQuare.Name = "txtHouseQuare"
        Me.txtHouseQuare.ReadOnly = True
        Me.txtHouseQuare.Size = New System.Drawing.Size(170, 21)
        Me.txtHouseQuare.TabIndex = 59
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(20, 217)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(560, 40)
        Me.Label36.TabIndex = 60
        Me.Label36.Text = ""
        '
        'CmdCalc_1
        '
        Me.CmdCalc_1.Location = New System.Drawing.Point(383, 378)
        Me.CmdCalc_1.Name = "CmdCalc_1"
        Me.CmdCalc_1.Size = New System.Drawing.Size(75, 25)
        Me.CmdCalc_1.TabIndex = 61
        Me.CmdCalc_1.Text = "计算"
        Me.CmdCalc_1.UseVisualStyleBackColor = True
        '
        'CmdReset_1
        '
        Me.CmdReset_1.Location = New System.Drawing.Point(464, 378)
        Me.CmdReset_1.Name = "CmdReset_1"
        Me.CmdReset_1.Size = New System.Drawing.Size(75, 25)
        Me.CmdReset_1.TabIndex = 62
        Me.CmdReset_1.Text = "重置"
        Me.CmdReset_1.UseVisualStyleBackColor = True
        '
        'CmdClose_1
        '
        Me.CmdClose_1.Location = New System.Drawing.Point(545, 378)
        Me.CmdClose_1.Name = "CmdClose_1"
        Me.CmdClose_1.Size = New System.Drawing.Size(75, 25)
        Me.CmdClose_1.TabIndex = 63
        Me.CmdClose_1.Text = "关闭"
        Me.CmdClose_1.UseVisualStyleBackColor = True
        '
        'tpPaybackCalc
        '
        Me.tpPaybackCalc.Controls.Add(Me.GroupBox3)
        Me.tpPaybackCalc.Controls.Add(Me.CmdCalc_2)
        Me.tpPaybackCalc.Controls.Add(Me.CmdReset_2)
        Me.tpPaybackCalc.Controls.Add(Me.CmdClose_2)
        Me.tpPaybackCalc.Location = New System.Drawing.Point(4, 22)
        Me.tpPaybackCalc.Name = "tpPaybackCalc"
        Me.tpPaybackCalc.Padding = New System.Windows.Forms.Padding(3)
        Me.tpPaybackCalc.Size = New System.Drawing.Size(632, 410)
        Me.tpPaybackCalc.TabIndex = 64
        Me.tpPaybackCalc.Text = "提前还款计算"
        Me.tpPaybackCalc.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.txtAgoDebt)
        Me.GroupBox3.Controls.Add(Me.Label38)
        Me.GroupBox3.Controls.Add(Me.txtAgoDebtYear)
        Me.GroupBox3.Controls.Add(Me.Label48)
        Me.GroupBox3.Controls.Add(Me.txtYearRate)
        Me.GroupBox3.Controls.Add(Me.Label39)
        Me.GroupBox3.Controls.Add(Me.dtpFirstDate)
        Me.GroupBox3.Controls.Add(Me.Label49)
        Me.GroupBox3.Controls.Add(Me.dtpAdvanceDate)
        Me.GroupBox3.Controls.Add(Me.Label58)
        Me.GroupBox3.Controls.Add(Me.txtAmt)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Controls.Add(Me.Label62)
        Me.GroupBox3.Controls.Add(Me.txtAgoMonthAmt)
        Me.GroupBox3.Controls.Add(Me.Label46)
        Me.GroupBox3.Controls.Add(Me.txtLastPayPeriod)
        Me.GroupBox3.Controls.Add(Me.Label53)
        Me.GroupBox3.Controls.Add(Me.txtPayTotalAmt)
        Me.GroupBox3.Controls.Add(Me.Label55)
        Me.GroupBox3.Controls.Add(Me.txtPayInterest)
        Me.GroupBox3.Controls.Add(Me.Label57)
        Me.GroupBox3.Controls.Add(Me.txtCurrMonthOnePay)
        Me.GroupBox3.Controls.Add(Me.Label60)
        Me.GroupBox3.Controls.Add(Me.txtPayMonthAmtOnNextMonth)
        Me.GroupBox3.Controls.Add(Me.Label63)
        Me.GroupBox3.Controls.Add(Me.txtSpareInterest)
        Me.GroupBox3.Controls.Add(Me.Label66)
        Me.GroupBox3.Controls.Add(Me.txtNewPayPeriod)
        Me.GroupBox3.Controls.Add(Me.Label44)
        Me.GroupBox3.Controls.Add(Me.txtCalcResultTip)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(608, 364)
        Me.GroupBox3.TabIndex = 65
        Me.GroupBox3.Text = "贷款与提前还款"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(6, 23)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(130, 17)
        Me.Label29.TabIndex = 66
        Me.Label29.Text = "原贷款金额(万元)"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAgoDebt
        '
        Me.txtAgoDebt.Location = New System.Drawing.Point(139, 20)
        Me.txtAgoDebt.Name = "txtAgoDebt"
        Me.txtAgoDebt.Size = New System.Drawing.Size(150, 21)
        Me.txtAgoDebt.TabIndex = 67
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(6, 50)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(130, 17)
        Me.Label38.TabIndex = 68
        Me.Label38.Text = "原贷款期限"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAgoDebtYear
        '
        Me.txtAgoDebtYear.FormattingEnabled = True
        Me.txtAgoDebtYear.Items.AddRange(New Object() {"1年(12个月)", "2年(24个月)", "3年(36个月)", "4年(48个月)", "5年(60个月)", "6年(72个月)", "7年(84个月)", "8年(96个月)", "9年(108个月)", "10年(120个月)", "11年(132个月)", "12年(144个月)", "13年(156个月)", "14年(168个月)", "15年(180个月)", "16年(192个月)", "17年(204个月)", "18年(216个月)", "19年(228个月)", "20年(240个月)", "21年(252个月)", "22年(264个月)", "23年(276个月)", "24年(288个月)", "25年(300个月)", "26年(312个月)", "27年(324个月)", "28年(336个月)", "29年(348个月)", "30年(360个月)"})
        Me.txtAgoDebtYear.Location = New System.Drawing.Point(139, 47)
        Me.txtAgoDebtYear.Name = "txtAgoDebtYear"
        Me.txtAgoDebtYear.Size = New System.Drawing.Size(150, 21)
        Me.txtAgoDebtYear.TabIndex = 69
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(6, 77)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(130, 17)
        Me.Label48.TabIndex = 70
        Me.Label48.Text = "年利率"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtYearRate
        '
        Me.txtYearRate.Location = New System.Drawing.Point(139, 74)
        Me.txtYearRate.Name = "txtYearRate"
        Me.txtYearRate.Size = New System.Drawing.Size(150, 21)
        Me.txtYearRate.TabIndex = 71
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(6, 104)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(130, 17)
        Me.Label39.TabIndex = 72
        Me.Label39.Text = "第一次还款时间"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpFirstDate
        '
        Me.dtpFirstDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpFirstDate.Location = New System.Drawing.Point(139, 101)
        Me.dtpFirstDate.Name = "dtpFirstDate"
        Me.dtpFirstDate.Size = New System.Drawing.Size(150, 21)
        Me.dtpFirstDate.TabIndex = 73
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(6, 131)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(130, 17)
        Me.Label49.TabIndex = 74
        Me.Label49.Text = "提前还款时间"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpAdvanceDate
        '
        Me.dtpAdvanceDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpAdvanceDate.Location = New System.Drawing.Point(139, 128)
        Me.dtpAdvanceDate.Name = "dtpAdvanceDate"
        Me.dtpAdvanceDate.Size = New System.Drawing.Size(150, 21)
        Me.dtpAdvanceDate.TabIndex = 75
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(6, 158)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(130, 17)
        Me.Label58.TabIndex = 76
        Me.Label58.Text = "部分提前还款额(万元)"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAmt
        '
        Me.txtAmt.Location = New System.Drawing.Point(139, 155)
        Me.txtAmt.Name = "txtAmt"
        Me.txtAmt.Size = New System.Drawing.Size(150, 21)
        Me.txtAmt.TabIndex = 77
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbOnePay)
        Me.GroupBox4.Controls.Add(Me.rbPartPay)
        Me.GroupBox4.Location = New System.Drawing.Point(310, 14)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(288, 48)
        Me.GroupBox4.TabIndex = 78
        Me.GroupBox4.Text = "提前还款方式"
        '
        'rbOnePay
        '
        Me.rbOnePay.AutoSize = True
        Me.rbOnePay.Checked = True
        Me.rbOnePay.Location = New System.Drawing.Point(10, 20)
        Me.rbOnePay.Name = "rbOnePay"
        Me.rbOnePay.TabIndex = 79
        Me.rbOnePay.Text = "一次提前还清"
        Me.rbOnePay.UseVisualStyleBackColor = True
        '
        'rbPartPay
        '
        Me.rbPartPay.AutoSize = True
        Me.rbPartPay.Location = New System.Drawing.Point(150, 20)
        Me.rbPartPay.Name = "rbPartPay"
        Me.rbPartPay.TabIndex = 80
        Me.rbPartPay.Text = "部分提前还款"
        Me.rbPartPay.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rbChangeAmt)
        Me.GroupBox5.Controls.Add(Me.rbChangePeriod)
        Me.GroupBox5.Location = New System.Drawing.Point(310, 68)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(288, 70)
        Me.GroupBox5.TabIndex = 81
        Me.GroupBox5.Text = "部分提前还款后"
        '
        'rbChangeAmt
        '
        Me.rbChangeAmt.AutoSize = True
        Me.rbChangeAmt.Checked = True
        Me.rbChangeAmt.Location = New System.Drawing.Point(10, 20)
        Me.rbChangeAmt.Name = "rbChangeAmt"
        Me.rbChangeAmt.TabIndex = 82
        Me.rbChangeAmt.Text = "减少月还款额，还款期不变"
        Me.rbChangeAmt.UseVisualStyleBackColor = True
        '
        'rbChangePeriod
        '
        Me.rbChangePeriod.AutoSize = True
        Me.rbChangePeriod.Location = New System.Drawing.Point(10, 44)
        Me.rbChangePeriod.Name = "rbChangePeriod"
        Me.rbChangePeriod.TabIndex = 83
        Me.rbChangePeriod.Text = "月还款额不变，缩短还款期"
        Me.rbChangePeriod.UseVisualStyleBackColor = True
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(296, 149)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(130, 17)
        Me.Label62.TabIndex = 84
        Me.Label62.Text = "原月还款额(元)"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAgoMonthAmt
        '
        Me.txtAgoMonthAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtAgoMonthAmt.Location = New System.Drawing.Point(429, 146)
        Me.txtAgoMonthAmt.Name = "txtAgoMonthAmt"
        Me.txtAgoMonthAmt.ReadOnly = True
        Me.txtAgoMonthAmt.Size = New System.Drawing.Size(150, 21)
        Me.txtAgoMonthAmt.TabIndex = 85
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(296, 176)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(130, 17)
        Me.Label46.TabIndex = 86
        Me.Label46.Text = "原最后还款期"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLastPayPeriod
        '
        Me.txtLastPayPeriod.BackColor = System.Drawing.SystemColors.Info
        Me.txtLastPayPeriod.Location = New System.Drawing.Point(429, 173)
        Me.txtLastPayPeriod.Name = "txtLastPayPeriod"
        Me.txtLastPayPeriod.ReadOnly = True
        Me.txtLastPayPeriod.Size = New System.Drawing.Size(150, 21)
        Me.txtLastPayPeriod.TabIndex = 87
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(296, 203)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(130, 17)
        Me.Label53.TabIndex = 88
        Me.Label53.Text = "已还款总额(元)"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPayTotalAmt
        '
        Me.txtPayTotalAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtPayTotalAmt.Location = New System.Drawing.Point(429, 200)
        Me.txtPayTotalAmt.Name = "txtPayTotalAmt"
        Me.txtPayTotalAmt.ReadOnly = True
        Me.txtPayTotalAmt.Size = New System.Drawing.Size(150, 21)
        Me.txtPayTotalAmt.TabIndex = 89
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(6, 191)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(130, 17)
        Me.Label55.TabIndex = 90
        Me.Label55.Text = "已还利息额(元)"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPayInterest
        '
        Me.txtPayInterest.BackColor = System.Drawing.SystemColors.Info
        Me.txtPayInterest.Location = New System.Drawing.Point(139, 188)
        Me.txtPayInterest.Name = "txtPayInterest"
        Me.txtPayInterest.ReadOnly = True
        Me.txtPayInterest.Size = New System.Drawing.Size(150, 21)
        Me.txtPayInterest.TabIndex = 91
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(6, 218)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(130, 17)
        Me.Label57.TabIndex = 92
        Me.Label57.Text = "该月一次还款额(元)"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCurrMonthOnePay
        '
        Me.txtCurrMonthOnePay.BackColor = System.Drawing.SystemColors.Info
        Me.txtCurrMonthOnePay.Location = New System.Drawing.Point(139, 215)
        Me.txtCurrMonthOnePay.Name = "txtCurrMonthOnePay"
        Me.txtCurrMonthOnePay.ReadOnly = True
        Me.txtCurrMonthOnePay.Size = New System.Drawing.Size(150, 21)
        Me.txtCurrMonthOnePay.TabIndex = 93
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(6, 245)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(130, 17)
        Me.Label60.TabIndex = 94
        Me.Label60.Text = "下月起月还款额(元)"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPayMonthAmtOnNextMonth
        '
        Me.txtPayMonthAmtOnNextMonth.BackColor = System.Drawing.SystemColors.Info
        Me.txtPayMonthAmtOnNextMonth.Location = New System.Drawing.Point(139, 242)
        Me.txtPayMonthAmtOnNextMonth.Name = "txtPayMonthAmtOnNextMonth"
        Me.txtPayMonthAmtOnNextMonth.ReadOnly = True
        Me.txtPayMonthAmtOnNextMonth.Size = New System.Drawing.Size(150, 21)
        Me.txtPayMonthAmtOnNextMonth.TabIndex = 95
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(296, 191)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(130, 17)
        Me.Label63.TabIndex = 96
        Me.Label63.Text = "节省利息支出(元)"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSpareInterest
        '
        Me.txtSpareInterest.BackColor = System.Drawing.SystemColors.Info
        Me.txtSpareInterest.Location = New System.Drawing.Point(429, 188)
        Me.txtSpareInterest.Name = "txtSpareInterest"
        Me.txtSpareInterest.ReadOnly = True
        Me.txtSpareInterest.Size = New System.Drawing.Size(150, 21)
        Me.txtSpareInterest.TabIndex = 97
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(296, 218)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(130, 17)
        Me.Label66.TabIndex = 98
        Me.Label66.Text = "新的最后还款期"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNewPayPeriod
        '
        Me.txtNewPayPeriod.BackColor = System.Drawing.SystemColors.Info
        Me.txtNewPayPeriod.Location = New System.Drawing.Point(429, 215)
        Me.txtNewPayPeriod.Name = "txtNewPayPeriod"
        Me.txtNewPayPeriod.ReadOnly = True
        Me.txtNewPayPeriod.Size = New System.Drawing.Size(150, 21)
        Me.txtNewPayPeriod.TabIndex = 99
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(296, 245)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(130, 17)
        Me.Label44.TabIndex = 100
        Me.Label44.Text = "计算结果"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCalcResultTip
        '
        Me.txtCalcResultTip.BackColor = System.Drawing.SystemColors.Info
        Me.txtCalcResultTip.Location = New System.Drawing.Point(429, 242)
        Me.txtCalcResultTip.Name = "txtCalcResultTip"
        Me.txtCalcResultTip.ReadOnly = True
        Me.txtCalcResultTip.Size = New System.Drawing.Size(150, 21)
        Me.txtCalcResultTip.TabIndex = 101
        '
        'CmdCalc_2
        '
        Me.CmdCalc_2.Location = New System.Drawing.Point(383, 378)
        Me.CmdCalc_2.Name = "CmdCalc_2"
        Me.CmdCalc_2.Size = New System.Drawing.Size(75, 25)
        Me.CmdCalc_2.TabIndex = 102
        Me.CmdCalc_2.Text = "计算"
        Me.CmdCalc_2.UseVisualStyleBackColor = True
        '
        'CmdReset_2
        '
        Me.CmdReset_2.Location = New System.Drawing.Point(464, 378)
        Me.CmdReset_2.Name = "CmdReset_2"
        Me.CmdReset_2.Size = New System.Drawing.Size(75, 25)
        Me.CmdReset_2.TabIndex = 103
        Me.CmdReset_2.Text = "重置"
        Me.CmdReset_2.UseVisualStyleBackColor = True
        '
        'CmdClose_2
        '
        Me.CmdClose_2.Location = New System.Drawing.Point(545, 378)
        Me.CmdClose_2.Name = "CmdClose_2"
        Me.CmdClose_2.Size = New System.Drawing.Size(75, 25)
        Me.CmdClose_2.TabIndex = 104
        Me.CmdClose_2.Text = "关闭"
        Me.CmdClose_2.UseVisualStyleBackColor = True
        '
        'tpTaxCalc
        '
        Me.tpTaxCalc.Controls.Add(Me.GroupBox7)
        Me.tpTaxCalc.Controls.Add(Me.CmdCalc_3)
        Me.tpTaxCalc.Controls.Add(Me.CmdReset_3)
        Me.tpTaxCalc.Controls.Add(Me.CmdClose_3)
        Me.tpTaxCalc.Location = New System.Drawing.Point(4, 22)
        Me.tpTaxCalc.Name = "tpTaxCalc"
        Me.tpTaxCalc.Padding = New System.Windows.Forms.Padding(3)
        Me.tpTaxCalc.Size = New System.Drawing.Size(632, 410)
        Me.tpTaxCalc.TabIndex = 105
        Me.tpTaxCalc.Text = "购房税费计算"
        Me.tpTaxCalc.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label83)
        Me.GroupBox7.Controls.Add(Me.txtUnit)
        Me.GroupBox7.Controls.Add(Me.Label85)
        Me.GroupBox7.Controls.Add(Me.txtHouseSqare_1)
        Me.GroupBox7.Controls.Add(Me.Label91)
        Me.GroupBox7.Controls.Add(Me.txtHouseAmt)
        Me.GroupBox7.Controls.Add(Me.Label97)
        Me.GroupBox7.Controls.Add(Me.txtYinHuaTax)
        Me.GroupBox7.Controls.Add(Me.Label93)
        Me.GroupBox7.Controls.Add(Me.txtGongZhengFee)
        Me.GroupBox7.Controls.Add(Me.Label89)
        Me.GroupBox7.Controls.Add(Me.txtHouseTax)
        Me.GroupBox7.Controls.Add(Me.Label100)
        Me.GroupBox7.Controls.Add(Me.txtHouseBuyFee)
        Me.GroupBox7.Controls.Add(Me.Label101)
        Me.GroupBox7.Controls.Add(Me.txtPropertyRightFee)
        Me.GroupBox7.Controls.Add(Me.Label103)
        Me.GroupBox7.Controls.Add(Me.txtTotalFee)
        Me.GroupBox7.Location = New System.Drawing.Point(12, 8)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(608, 300)
        Me.GroupBox7.TabIndex = 106
        Me.GroupBox7.Text = "购房税费"
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(6, 23)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(150, 17)
        Me.Label83.TabIndex = 107
        Me.Label83.Text = "单价(元/平方米)"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUnit
        '
        Me.txtUnit.Location = New System.Drawing.Point(159, 20)
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.Size = New System.Drawing.Size(170, 21)
        Me.txtUnit.TabIndex = 108
        '
        'Label85
        '
        Me.Label85.Location = New System.Drawing.Point(6, 50)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(150, 17)
        Me.Label85.TabIndex = 109
        Me.Label85.Text = "面积(平方米)"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHouseSqare_1
        '
        Me.txtHouseSqare_1.Location = New System.Drawing.Point(159, 47)
        Me.txtHouseSqare_1.Name = "txtHouseSqare_1"
        Me.txtHouseSqare_1.Size = New System.Drawing.Size(170, 21)
        Me.txtHouseSqare_1.TabIndex = 110
        '
        'Label91
        '
        Me.Label91.Location = New System.Drawing.Point(6, 77)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(150, 17)
        Me.Label91.TabIndex = 111
        Me.Label91.Text = "房款总价(元)"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHouseAmt
        '
        Me.txtHouseAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtHouseAmt.Location = New System.Drawing.Point(159, 74)
        Me.txtHouseAmt.Name = "txtHouseAmt"
        Me.txtHouseAmt.ReadOnly = True
        Me.txtHouseAmt.Size = New System.Drawing.Size(170, 21)
        Me.txtHouseAmt.TabIndex = 112
        '
        'Label97
        '
        Me.Label97.Location = New System.Drawing.Point(6, 104)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(150, 17)
        Me.Label97.TabIndex = 113
        Me.Label97.Text = "印花税(元)"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtYinHuaTax
        '
        Me.txtYinHuaTax.BackColor = System.Drawing.SystemColors.Info
        Me.txtYinHuaTax.Location = New System.Drawing.Point(159, 101)
        Me.txtYinHuaTax.Name = "txtYinHuaTax"
        Me.txtYinHuaTax.ReadOnly = True
        Me.txtYinHuaTax.Size = New System.Drawing.Size(170, 21)
        Me.txtYinHuaTax.TabIndex = 114
        '
        'Label93
        '
        Me.Label93.Location = New System.Drawing.Point(6, 131)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(150, 17)
        Me.Label93.TabIndex = 115
        Me.Label93.Text = "公证费(元)"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGongZhengFee
        '
        Me.txtGongZhengFee.BackColor = System.Drawing.SystemColors.Info
        Me.txtGongZhengFee.Location = New System.Drawing.Point(159, 128)
        Me.txtGongZhengFee.Name = "txtGongZhengFee"
        Me.txtGongZhengFee.ReadOnly = True
        Me.txtGongZhengFee.Size = New System.Drawing.Size(170, 21)
        Me.txtGongZhengFee.TabIndex = 116
        '
        'Label89
        '
        Me.Label89.Location = New System.Drawing.Point(6, 158)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(150, 17)
        Me.Label89.TabIndex = 117
        Me.Label89.Text = "契税(元)"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHouseTax
        '
        Me.txtHouseTax.BackColor = System.Drawing.SystemColors.Info
        Me.txtHouseTax.Location = New System.Drawing.Point(159, 155)
        Me.txtHouseTax.Name = "txtHouseTax"
        Me.txtHouseTax.ReadOnly = True
        Me.txtHouseTax.Size = New System.Drawing.Size(170, 21)
        Me.txtHouseTax.TabIndex = 118
        '
        'Label100
        '
        Me.Label100.Location = New System.Drawing.Point(6, 185)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(150, 17)
        Me.Label100.TabIndex = 119
        Me.Label100.Text = "委托办理产权手续费(元)"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHouseBuyFee
        '
        Me.txtHouseBuyFee.BackColor = System.Drawing.SystemColors.Info
        Me.txtHouseBuyFee.Location = New System.Drawing.Point(159, 182)
        Me.txtHouseBuyFee.Name = "txtHouseBuyFee"
        Me.txtHouseBuyFee.ReadOnly = True
        Me.txtHouseBuyFee.Size = New System.Drawing.Size(170, 21)
        Me.txtHouseBuyFee.TabIndex = 120
        '
        'Label101
        '
        Me.Label101.Location = New System.Drawing.Point(6, 212)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(150, 17)
        Me.Label101.TabIndex = 121
        Me.Label101.Text = "房屋产权登记费(元)"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPropertyRightFee
        '
        Me.txtPropertyRightFee.BackColor = System.Drawing.SystemColors.Info
        Me.txtPropertyRightFee.Location = New System.Drawing.Point(159, 209)
        Me.txtPropertyRightFee.Name = "txtPropertyRightFee"
        Me.txtPropertyRightFee.ReadOnly = True
        Me.txtPropertyRightFee.Size = New System.Drawing.Size(170, 21)
        Me.txtPropertyRightFee.TabIndex = 122
        '
        'Label103
        '
        Me.Label103.Location = New System.Drawing.Point(6, 239)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(150, 17)
        Me.Label103.TabIndex = 123
        Me.Label103.Text = "税费合计(元)"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalFee
        '
        Me.txtTotalFee.BackColor = System.Drawing.SystemColors.Info
        Me.txtTotalFee.Location = New System.Drawing.Point(159, 236)
        Me.txtTotalFee.Name = "txtTotalFee"
        Me.txtTotalFee.ReadOnly = True
        Me.txtTotalFee.Size = New System.Drawing.Size(170, 21)
        Me.txtTotalFee.TabIndex = 124
        '
        'CmdCalc_3
        '
        Me.CmdCalc_3.Location = New System.Drawing.Point(383, 378)
        Me.CmdCalc_3.Name = "CmdCalc_3"
        Me.CmdCalc_3.Size = New System.Drawing.Size(75, 25)
        Me.CmdCalc_3.TabIndex = 125
        Me.CmdCalc_3.Text = "计算"
        Me.CmdCalc_3.UseVisualStyleBackColor = True
        '
        'CmdReset_3
        '
        Me.CmdReset_3.Location = New System.Drawing.Point(464, 378)
        Me.CmdReset_3.Name = "CmdReset_3"
        Me.CmdReset_3.Size = New System.Drawing.Size(75, 25)
        Me.CmdReset_3.TabIndex = 126
        Me.CmdReset_3.Text = "重置"
        Me.CmdReset_3.UseVisualStyleBackColor = True
        '
        'CmdClose_3
        '
        Me.CmdClose_3.Location = New System.Drawing.Point(545, 378)
        Me.CmdClose_3.Name = "CmdClose_3"
        Me.CmdClose_3.Size = New System.Drawing.Size(75, 25)
        Me.CmdClose_3.TabIndex = 127
        Me.CmdClose_3.Text = "关闭"
        Me.CmdClose_3.UseVisualStyleBackColor = True
        '
        'myToolTip
        '
        '
        'Frm_Bank_Debt_Analysis
        '
        Me.AcceptButton = Me.CmdCalculate
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 436)
        Me.Controls.Add(Me.tpDebtCalc)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Frm_Bank_Debt_Analysis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "贷款计算器"
        Me.tpDebtCalc.ResumeLayout(False)
        Me.tbDebtCalc.ResumeLayout(False)
        Me.tbDebtCalc.PerformLayout()
        Me.gbStyle.ResumeLayout(False)
        Me.gbStyle.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbDebtInfo.ResumeLayout(False)
        Me.gbDebtInfo.PerformLayout()
        Me.tpBuyPowerCalc.ResumeLayout(False)
        Me.tpBuyPowerCalc.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.tpPaybackCalc.ResumeLayout(False)
        Me.tpPaybackCalc.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.tpTaxCalc.ResumeLayout(False)
        Me.tpTaxCalc.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub


    Friend WithEvents tpDebtCalc As System.Windows.Forms.TabControl
    Friend WithEvents tbDebtCalc As System.Windows.Forms.TabPage
    Friend WithEvents gbDebtInfo As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtDividedTotalPayment As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDividedTotalInterest As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPerMonthPayment As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDebtRate As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDebtPeriod As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFactDebtAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFirstAmt As System.Windows.Forms.TextBox
    Friend WithEvents LabelSubject As System.Windows.Forms.Label
    Friend WithEvents txtDebtAmt As System.Windows.Forms.TextBox
    Friend WithEvents CmdReset As System.Windows.Forms.Button
    Friend WithEvents CmdCalculate As System.Windows.Forms.Button
    Friend WithEvents tpBuyPowerCalc As System.Windows.Forms.TabPage
    Friend WithEvents gbStyle As System.Windows.Forms.GroupBox
    Friend WithEvents rbDengBenJin As System.Windows.Forms.RadioButton
    Friend WithEvents rbDengBenXi As System.Windows.Forms.RadioButton
    Friend WithEvents tpPaybackCalc As System.Windows.Forms.TabPage
    Friend WithEvents tpTaxCalc As System.Windows.Forms.TabPage
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbDebtAmtCalc As System.Windows.Forms.RadioButton
    Friend WithEvents rbQuareUnitCalc As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtPerYearPayment As System.Windows.Forms.TextBox
    Friend WithEvents lb_PM_1 As System.Windows.Forms.Label
    Friend WithEvents txtPerMonthPaymentInterest As System.Windows.Forms.TextBox
    Friend WithEvents lb_PM As System.Windows.Forms.Label
    Friend WithEvents txtPerMonthPaymentPrincipal As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtQuare As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtUnitAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtDebtTotalAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtMortgageRate As System.Windows.Forms.ComboBox
    Friend WithEvents txtMortgageYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CmdClose_1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtHuanKuaiYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtCurrCapital As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtHouseUnit As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtHouseTotalAmt As System.Windows.Forms.TextBox
    Friend WithEvents CmdReset_1 As System.Windows.Forms.Button
    Friend WithEvents CmdCalc_1 As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtFixedPayout As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtMonthIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtHouseQuare As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents CmdClose_2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtAgoDebtYear As System.Windows.Forms.ComboBox
    Friend WithEvents txtAgoDebt As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbPartPay As System.Windows.Forms.RadioButton
    Friend WithEvents rbOnePay As System.Windows.Forms.RadioButton
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents txtYearRate As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents txtAgoMonthAmt As System.Windows.Forms.TextBox
    Friend WithEvents CmdReset_2 As System.Windows.Forms.Button
    Friend WithEvents CmdCalc_2 As System.Windows.Forms.Button
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rbChangeAmt As System.Windows.Forms.RadioButton
    Friend WithEvents rbChangePeriod As System.Windows.Forms.RadioButton
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents dtpFirstDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents dtpAdvanceDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtCalcResultTip As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents txtNewPayPeriod As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents txtSpareInterest As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents txtPayMonthAmtOnNextMonth As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents txtCurrMonthOnePay As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents txtPayInterest As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtPayTotalAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtLastPayPeriod As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents CmdClose_3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents txtHouseSqare_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents txtUnit As System.Windows.Forms.TextBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents txtYinHuaTax As System.Windows.Forms.TextBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents txtHouseAmt As System.Windows.Forms.TextBox
    Friend WithEvents CmdReset_3 As System.Windows.Forms.Button
    Friend WithEvents CmdCalc_3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents txtHouseBuyFee As System.Windows.Forms.TextBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents txtPropertyRightFee As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents txtHouseTax As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents txtGongZhengFee As System.Windows.Forms.TextBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents txtTotalFee As System.Windows.Forms.TextBox
    Friend WithEvents myToolTip As System.Windows.Forms.ToolTip
End Class
