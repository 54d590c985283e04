Partial Public Class Frm_Main_Home_Page
    Inherits System.Windows.Forms.Form

    Friend WithEvents contextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LblTeach As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblother As System.Windows.Forms.Label
    Friend WithEvents LblStudent As System.Windows.Forms.Label
    Friend WithEvents lblbaobiao As System.Windows.Forms.Label
    Friend WithEvents LblChengjiHb As System.Windows.Forms.Label
    Friend WithEvents iblZhao As System.Windows.Forms.Label
    Friend WithEvents LblXizhuang As System.Windows.Forms.Label
    Friend WithEvents LblHome As System.Windows.Forms.Label
    Friend WithEvents LblZhao As System.Windows.Forms.Label
    Friend WithEvents nmhxm As System.Windows.Forms.Label
    Friend WithEvents JkJkJ As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Fgkfg As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SdfgS As System.Windows.Forms.Label
    Friend WithEvents ImgRoleTerrace As System.Windows.Forms.PictureBox
    Friend WithEvents ImgStudentTerrace As System.Windows.Forms.PictureBox
    Friend WithEvents ImgHome As System.Windows.Forms.PictureBox
    Friend WithEvents ImgBusiness As System.Windows.Forms.PictureBox
    Friend WithEvents ImgRecruit As System.Windows.Forms.PictureBox
    Friend WithEvents piCtureBox2 As System.Windows.Forms.PictureBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.panelTime = New System.Windows.Forms.Panel()
        Me.picHour = New System.Windows.Forms.PictureBox()
        Me.picHour1 = New System.Windows.Forms.PictureBox()
        Me.picDot = New System.Windows.Forms.PictureBox()
        Me.picMinute = New System.Windows.Forms.PictureBox()
        Me.picMinute1 = New System.Windows.Forms.PictureBox()
        Me.picSec = New System.Windows.Forms.PictureBox()
        Me.picSec1 = New System.Windows.Forms.PictureBox()
        Me.picFlag = New System.Windows.Forms.PictureBox()
        Me.lbl_LocalTime = New System.Windows.Forms.Label()
        Me.lblHoliday = New System.Windows.Forms.Label()
        Me.lblDiary = New System.Windows.Forms.Label()
        Me.picShengXiao = New System.Windows.Forms.Label()
        Me.lblShengXiao = New System.Windows.Forms.Label()
        Me.picXingZuo = New System.Windows.Forms.Label()
        Me.lblXingZuo = New System.Windows.Forms.Label()
        Me.picAlert = New System.Windows.Forms.Label()
        Me.lblAtert = New System.Windows.Forms.Label()
        Me.lblFinancialKnowlage = New System.Windows.Forms.Label()
        Me.tabFinanceHome = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.cPanel = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.myPic_1 = New System.Windows.Forms.Label()
        Me.lbl_Income = New System.Windows.Forms.LinkLabel()
        Me.lbl_Payout = New System.Windows.Forms.LinkLabel()
        Me.lbl_NetAmt = New System.Windows.Forms.LinkLabel()
        Me.myPic_2 = New System.Windows.Forms.Label()
        Me.lbl_IncomeM = New System.Windows.Forms.LinkLabel()
        Me.lbl_PayoutM = New System.Windows.Forms.LinkLabel()
        Me.lbl_NetAmtM = New System.Windows.Forms.LinkLabel()
        Me.myPic_3 = New System.Windows.Forms.Label()
        Me.lbl_IncomeD = New System.Windows.Forms.LinkLabel()
        Me.lbl_PayoutD = New System.Windows.Forms.LinkLabel()
        Me.lbl_NetAmtD = New System.Windows.Forms.LinkLabel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.myPic_4 = New System.Windows.Forms.Label()
        Me.lbl_FixedCash = New System.Windows.Forms.LinkLabel()
        Me.myPic_5 = New System.Windows.Forms.Label()
        Me.lbl_FixedLive = New System.Windows.Forms.LinkLabel()
        Me.myPic_6 = New System.Windows.Forms.Label()
        Me.lbl_FixedOtherSave = New System.Windows.Forms.LinkLabel()
        Me.myPic_7 = New System.Windows.Forms.Label()
        Me.lbl_FixedOwe = New System.Windows.Forms.LinkLabel()
        Me.myPic_8 = New System.Windows.Forms.Label()
        Me.lbl_FixedBook = New System.Windows.Forms.LinkLabel()
        Me.myPic_9 = New System.Windows.Forms.Label()
        Me.lbl_FixedSum = New System.Windows.Forms.Label()
        Me.myPic_10 = New System.Windows.Forms.Label()
        Me.lblCanUseAssets = New System.Windows.Forms.Label()
        Me.myPic_11 = New System.Windows.Forms.Label()
        Me.lbl_DebtBank = New System.Windows.Forms.LinkLabel()
        Me.myPic_12 = New System.Windows.Forms.Label()
        Me.lbl_DebtCard = New System.Windows.Forms.LinkLabel()
        Me.myPic_13 = New System.Windows.Forms.Label()
        Me.lbl_DebtCash = New System.Windows.Forms.LinkLabel()
        Me.myPic_14 = New System.Windows.Forms.Label()
        Me.lbl_DebtSum = New System.Windows.Forms.Label()
        Me.myPic_ZhuFu = New System.Windows.Forms.Label()
        Me.lbl_NetFixed = New System.Windows.Forms.Label()
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel9 = New System.Windows.Forms.LinkLabel()
        Me.llbRefresh = New System.Windows.Forms.LinkLabel()
        Me.chartPanel = New System.Windows.Forms.Panel()
        Me.DataPivotChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.gbStyle = New System.Windows.Forms.GroupBox()
        Me.rb2D = New System.Windows.Forms.RadioButton()
        Me.rb3D = New System.Windows.Forms.RadioButton()
        Me.lbl_Sum = New System.Windows.Forms.Label()
        Me.cmdOutputChart = New System.Windows.Forms.Button()
        Me.chartPanel_1 = New System.Windows.Forms.Panel()
        Me.DataPivotChart_1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.gbStyle_1 = New System.Windows.Forms.GroupBox()
        Me.rb2D_1 = New System.Windows.Forms.RadioButton()
        Me.rb3D_1 = New System.Windows.Forms.RadioButton()
        Me.lbl_Sum_1 = New System.Windows.Forms.Label()
        Me.cmdOutputChart1 = New System.Windows.Forms.Button()
        Me.myTimer = New System.Windows.Forms.Timer(Me.components)
        Me.myToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.myChartSaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.panelTime.SuspendLayout()
        Me.tabFinanceHome.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.cPanel.SuspendLayout()
        Me.chartPanel.SuspendLayout()
        Me.gbStyle.SuspendLayout()
        Me.chartPanel_1.SuspendLayout()
        Me.gbStyle_1.SuspendLayout()
        CType(Me.picHour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHour1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMinute, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMinute1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSec1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataPivotChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataPivotChart_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelTime
        '
        Me.panelTime.Controls.Add(Me.picFlag)
        Me.panelTime.Controls.Add(Me.picSec1)
        Me.panelTime.Controls.Add(Me.picSec)
        Me.panelTime.Controls.Add(Me.picMinute1)
        Me.panelTime.Controls.Add(Me.picMinute)
        Me.panelTime.Controls.Add(Me.picDot)
        Me.panelTime.Controls.Add(Me.picHour1)
        Me.panelTime.Controls.Add(Me.picHour)
        Me.panelTime.Location = New System.Drawing.Point(10, 10)
        Me.panelTime.Size = New System.Drawing.Size(240, 50)
        Me.panelTime.Name = "panelTime"
        Me.panelTime.TabIndex = 0
        '
        'picHour
        '
        Me.picHour.Location = New System.Drawing.Point(0, 0)
        Me.picHour.Size = New System.Drawing.Size(28, 45)
        Me.picHour.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picHour.Name = "picHour"
        Me.picHour.TabIndex = 1
        '
        'picHour1
        '
        Me.picHour1.Location = New System.Drawing.Point(30, 0)
        Me.picHour1.Size = New System.Drawing.Size(28, 45)
        Me.picHour1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picHour1.Name = "picHour1"
        Me.picHour1.TabIndex = 2
        '
        'picDot
        '
        Me.picDot.Location = New System.Drawing.Point(60, 0)
        Me.picDot.Size = New System.Drawing.Size(12, 45)
        Me.picDot.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picDot.Name = "picDot"
        Me.picDot.TabIndex = 3
        '
        'picMinute
        '
        Me.picMinute.Location = New System.Drawing.Point(74, 0)
        Me.picMinute.Size = New System.Drawing.Size(28, 45)
        Me.picMinute.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMinute.Name = "picMinute"
        Me.picMinute.TabIndex = 4
        '
        'picMinute1
        '
        Me.picMinute1.Location = New System.Drawing.Point(104, 0)
        Me.picMinute1.Size = New System.Drawing.Size(28, 45)
        Me.picMinute1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMinute1.Name = "picMinute1"
        Me.picMinute1.TabIndex = 5
        '
        'picSec
        '
        Me.picSec.Location = New System.Drawing.Point(134, 0)
        Me.picSec.Size = New System.Drawing.Size(20, 45)
        Me.picSec.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSec.Name = "picSec"
        Me.picSec.TabIndex = 6
        '
        'picSec1
        '
        Me.picSec1.Location = New System.Drawing.Point(156, 0)
        Me.picSec1.Size = New System.Drawing.Size(20, 45)
        Me.picSec1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSec1.Name = "picSec1"
        Me.picSec1.TabIndex = 7
        '
        'picFlag
        '
        Me.picFlag.Location = New System.Drawing.Point(178, 0)
        Me.picFlag.Size = New System.Drawing.Size(40, 45)
        Me.picFlag.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFlag.Name = "picFlag"
        Me.picFlag.TabIndex = 8
        '
        'lbl_LocalTime
        '
        Me.lbl_LocalTime.AutoSize = True
        Me.lbl_LocalTime.Location = New System.Drawing.Point(12, 64)
        Me.lbl_LocalTime.Size = New System.Drawing.Size(120, 12)
        Me.lbl_LocalTime.Text = "北京时间"
        Me.lbl_LocalTime.Name = "lbl_LocalTime"
        Me.lbl_LocalTime.TabIndex = 9
        '
        'lblHoliday
        '
        Me.lblHoliday.AutoSize = True
        Me.lblHoliday.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHoliday.ForeColor = System.Drawing.Color.Blue
        Me.lblHoliday.Location = New System.Drawing.Point(270, 12)
        Me.lblHoliday.Size = New System.Drawing.Size(90, 12)
        Me.lblHoliday.Text = "节假日"
        Me.lblHoliday.Name = "lblHoliday"
        Me.lblHoliday.TabIndex = 10
        '
        'lblDiary
        '
        Me.lblDiary.AutoSize = True
        Me.lblDiary.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDiary.ForeColor = System.Drawing.Color.Blue
        Me.lblDiary.Location = New System.Drawing.Point(270, 36)
        Me.lblDiary.Size = New System.Drawing.Size(90, 12)
        Me.lblDiary.Text = "日历日记"
        Me.lblDiary.Name = "lblDiary"
        Me.lblDiary.TabIndex = 11
        '
        'picShengXiao
        '
        Me.picShengXiao.Location = New System.Drawing.Point(400, 8)
        Me.picShengXiao.Size = New System.Drawing.Size(32, 32)
        Me.picShengXiao.Name = "picShengXiao"
        Me.picShengXiao.TabIndex = 12
        '
        'lblShengXiao
        '
        Me.lblShengXiao.AutoSize = True
        Me.lblShengXiao.Location = New System.Drawing.Point(436, 16)
        Me.lblShengXiao.Size = New System.Drawing.Size(60, 12)
        Me.lblShengXiao.Name = "lblShengXiao"
        Me.lblShengXiao.TabIndex = 13
        '
        'picXingZuo
        '
        Me.picXingZuo.Location = New System.Drawing.Point(500, 8)
        Me.picXingZuo.Size = New System.Drawing.Size(32, 32)
        Me.picXingZuo.Name = "picXingZuo"
        Me.picXingZuo.TabIndex = 14
        '
        'lblXingZuo
        '
        Me.lblXingZuo.AutoSize = True
        Me.lblXingZuo.Location = New System.Drawing.Point(536, 16)
        Me.lblXingZuo.Size = New System.Drawing.Size(60, 12)
        Me.lblXingZuo.Name = "lblXingZuo"
        Me.lblXingZuo.TabIndex = 15
        '
        'picAlert
        '
        Me.picAlert.Location = New System.Drawing.Point(400, 44)
        Me.picAlert.Size = New System.Drawing.Size(24, 24)
        Me.picAlert.Visible = False
        Me.picAlert.Name = "picAlert"
        Me.picAlert.TabIndex = 16
        '
        'lblAtert
        '
        Me.lblAtert.AutoSize = True
        Me.lblAtert.Location = New System.Drawing.Point(428, 48)
        Me.lblAtert.Size = New System.Drawing.Size(300, 12)
        Me.lblAtert.Visible = False
        Me.lblAtert.Name = "lblAtert"
        Me.lblAtert.TabIndex = 17
        '
        'lblFinancialKnowlage
        '
        Me.lblFinancialKnowlage.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblFinancialKnowlage.Location = New System.Drawing.Point(760, 10)
        Me.lblFinancialKnowlage.Size = New System.Drawing.Size(200, 130)
        Me.lblFinancialKnowlage.Name = "lblFinancialKnowlage"
        Me.lblFinancialKnowlage.TabIndex = 18
        '
        'tabFinanceHome
        '
        Me.tabFinanceHome.TabPages.Add(Me.TabPage1)
        Me.tabFinanceHome.TabPages.Add(Me.TabPage2)
        Me.tabFinanceHome.TabPages.Add(Me.TabPage3)
        Me.tabFinanceHome.Location = New System.Drawing.Point(10, 150)
        Me.tabFinanceHome.Size = New System.Drawing.Size(960, 500)
        Me.tabFinanceHome.Name = "tabFinanceHome"
        Me.tabFinanceHome.TabIndex = 19
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.cPanel)
        Me.TabPage1.Text = "财务概况"
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.chartPanel)
        Me.TabPage2.Text = "资产构成"
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.chartPanel_1)
        Me.TabPage3.Text = "负债构成"
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'cPanel
        '
        Me.cPanel.Controls.Add(Me.llbRefresh)
        Me.cPanel.Controls.Add(Me.LinkLabel9)
        Me.cPanel.Controls.Add(Me.LinkLabel8)
        Me.cPanel.Controls.Add(Me.lbl_NetFixed)
        Me.cPanel.Controls.Add(Me.myPic_ZhuFu)
        Me.cPanel.Controls.Add(Me.lbl_DebtSum)
        Me.cPanel.Controls.Add(Me.myPic_14)
        Me.cPanel.Controls.Add(Me.lbl_DebtCash)
        Me.cPanel.Controls.Add(Me.myPic_13)
        Me.cPanel.Controls.Add(Me.lbl_DebtCard)
        Me.cPanel.Controls.Add(Me.myPic_12)
        Me.cPanel.Controls.Add(Me.lbl_DebtBank)
        Me.cPanel.Controls.Add(Me.myPic_11)
        Me.cPanel.Controls.Add(Me.lblCanUseAssets)
        Me.cPanel.Controls.Add(Me.myPic_10)
        Me.cPanel.Controls.Add(Me.lbl_FixedSum)
        Me.cPanel.Controls.Add(Me.myPic_9)
        Me.cPanel.Controls.Add(Me.lbl_FixedBook)
        Me.cPanel.Controls.Add(Me.myPic_8)
        Me.cPanel.Controls.Add(Me.lbl_FixedOwe)
        Me.cPanel.Controls.Add(Me.myPic_7)
        Me.cPanel.Controls.Add(Me.lbl_FixedOtherSave)
        Me.cPanel.Controls.Add(Me.myPic_6)
        Me.cPanel.Controls.Add(Me.lbl_FixedLive)
        Me.cPanel.Controls.Add(Me.myPic_5)
        Me.cPanel.Controls.Add(Me.lbl_FixedCash)
        Me.cPanel.Controls.Add(Me.myPic_4)
        Me.cPanel.Controls.Add(Me.Label11)
        Me.cPanel.Controls.Add(Me.Label13)
        Me.cPanel.Controls.Add(Me.lbl_NetAmtD)
        Me.cPanel.Controls.Add(Me.lbl_PayoutD)
        Me.cPanel.Controls.Add(Me.lbl_IncomeD)
        Me.cPanel.Controls.Add(Me.myPic_3)
        Me.cPanel.Controls.Add(Me.lbl_NetAmtM)
        Me.cPanel.Controls.Add(Me.lbl_PayoutM)
        Me.cPanel.Controls.Add(Me.lbl_IncomeM)
        Me.cPanel.Controls.Add(Me.myPic_2)
        Me.cPanel.Controls.Add(Me.lbl_NetAmt)
        Me.cPanel.Controls.Add(Me.lbl_Payout)
        Me.cPanel.Controls.Add(Me.lbl_Income)
        Me.cPanel.Controls.Add(Me.myPic_1)
        Me.cPanel.Controls.Add(Me.Label20)
        Me.cPanel.Controls.Add(Me.Label12)
        Me.cPanel.Controls.Add(Me.Label24)
        Me.cPanel.Controls.Add(Me.Label9)
        Me.cPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cPanel.Name = "cPanel"
        Me.cPanel.TabIndex = 20
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(20, 15)
        Me.Label9.Size = New System.Drawing.Size(100, 12)
        Me.Label9.Text = ""
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 21
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(140, 15)
        Me.Label24.Size = New System.Drawing.Size(100, 12)
        Me.Label24.Text = "收入"
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 22
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(300, 15)
        Me.Label12.Size = New System.Drawing.Size(100, 12)
        Me.Label12.Text = "支出"
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 23
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(460, 15)
        Me.Label20.Size = New System.Drawing.Size(100, 12)
        Me.Label20.Text = "结余"
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 24
        '
        'myPic_1
        '
        Me.myPic_1.AutoSize = True
        Me.myPic_1.Location = New System.Drawing.Point(20, 45)
        Me.myPic_1.Size = New System.Drawing.Size(100, 12)
        Me.myPic_1.Text = "本年"
        Me.myPic_1.Name = "myPic_1"
        Me.myPic_1.TabIndex = 25
        '
        'lbl_Income
        '
        Me.lbl_Income.AutoSize = True
        Me.lbl_Income.Location = New System.Drawing.Point(140, 45)
        Me.lbl_Income.Size = New System.Drawing.Size(150, 12)
        Me.lbl_Income.Text = "0.00"
        Me.lbl_Income.Name = "lbl_Income"
        Me.lbl_Income.TabIndex = 26
        '
        'lbl_Payout
        '
        Me.lbl_Payout.AutoSize = True
        Me.lbl_Payout.Location = New System.Drawing.Point(300, 45)
        Me.lbl_Payout.Size = New System.Drawing.Size(150, 12)
        Me.lbl_Payout.Text = "0.00"
        Me.lbl_Payout.Name = "lbl_Payout"
        Me.lbl_Payout.TabIndex = 27
        '
        'lbl_NetAmt
        '
        Me.lbl_NetAmt.AutoSize = True
        Me.lbl_NetAmt.Location = New System.Drawing.Point(460, 45)
        Me.lbl_NetAmt.Size = New System.Drawing.Size(150, 12)
        Me.lbl_NetAmt.Text = "0.00"
        Me.lbl_NetAmt.Name = "lbl_NetAmt"
        Me.lbl_NetAmt.TabIndex = 28
        '
        'myPic_2
        '
        Me.myPic_2.AutoSize = True
        Me.myPic_2.Location = New System.Drawing.Point(20, 75)
        Me.myPic_2.Size = New System.Drawing.Size(100, 12)
        Me.myPic_2.Text = "本月"
        Me.myPic_2.Name = "myPic_2"
        Me.myPic_2.TabIndex = 29
        '
        'lbl_IncomeM
        '
        Me.lbl_IncomeM.AutoSize = True
        Me.lbl_IncomeM.Location = New System.Drawing.Point(140, 75)
        Me.lbl_IncomeM.Size = New System.Drawing.Size(150, 12)
        Me.lbl_IncomeM.Text = "0.00"
        Me.lbl_IncomeM.Name = "lbl_IncomeM"
        Me.lbl_IncomeM.TabIndex = 30
        '
        'lbl_PayoutM
        '
        Me.lbl_PayoutM.AutoSize = True
        Me.lbl_PayoutM.Location = New System.Drawing.Point(300, 75)
        Me.lbl_PayoutM.Size = New System.Drawing.Size(150, 12)
        Me.lbl_PayoutM.Text = "0.00"
        Me.lbl_PayoutM.Name = "lbl_PayoutM"
        Me.lbl_PayoutM.TabIndex = 31
        '
        'lbl_NetAmtM
        '
        Me.lbl_NetAmtM.AutoSize = True
        Me.lbl_NetAmtM.Location = New System.Drawing.Point(460, 75)
        Me.lbl_NetAmtM.Size = New System.Drawing.Size(150, 12)
        Me.lbl_NetAmtM.Text = "0.00"
        Me.lbl_NetAmtM.Name = "lbl_NetAmtM"
        Me.lbl_NetAmtM.TabIndex = 32
        '
        'myPic_3
        '
        Me.myPic_3.AutoSize = True
        Me.myPic_3.Location = New System.Drawing.Point(20, 105)
        Me.myPic_3.Size = New System.Drawing.Size(100, 12)
        Me.myPic_3.Text = "今日"
        Me.myPic_3.Name = "myPic_3"
        Me.myPic_3.TabIndex = 33
        '
        'lbl_IncomeD
        '
        Me.lbl_IncomeD.AutoSize = True
        Me.lbl_IncomeD.Location = New System.Drawing.Point(140, 105)
        Me.lbl_IncomeD.Size = New System.Drawing.Size(150, 12)
        Me.lbl_IncomeD.Text = "0.00"
        Me.lbl_IncomeD.Name = "lbl_IncomeD"
        Me.lbl_IncomeD.TabIndex = 34
        '
        'lbl_PayoutD
        '
        Me.lbl_PayoutD.AutoSize = True
        Me.lbl_PayoutD.Location = New System.Drawing.Point(300, 105)
        Me.lbl_PayoutD.Size = New System.Drawing.Size(150, 12)
        Me.lbl_PayoutD.Text = "0.00"
        Me.lbl_PayoutD.Name = "lbl_PayoutD"
        Me.lbl_PayoutD.TabIndex = 35
        '
        'lbl_NetAmtD
        '
        Me.lbl_NetAmtD.AutoSize = True
        Me.lbl_NetAmtD.Location = New System.Drawing.Point(460, 105)
        Me.lbl_NetAmtD.Size = New System.Drawing.Size(150, 12)
        Me.lbl_NetAmtD.Text = "0.00"
        Me.lbl_NetAmtD.Name = "lbl_NetAmtD"
        Me.lbl_NetAmtD.TabIndex = 36
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(20, 150)
        Me.Label13.Size = New System.Drawing.Size(100, 12)
        Me.Label13.Text = "资产"
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 37
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(460, 150)
        Me.Label11.Size = New System.Drawing.Size(100, 12)
        Me.Label11.Text = "负债"
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 38
        '
        'myPic_4
        '
        Me.myPic_4.AutoSize = True
        Me.myPic_4.Location = New System.Drawing.Point(20, 180)
        Me.myPic_4.Size = New System.Drawing.Size(110, 12)
        Me.myPic_4.Text = "现金"
        Me.myPic_4.Name = "myPic_4"
        Me.myPic_4.TabIndex = 39
        '
        'lbl_FixedCash
        '
        Me.lbl_FixedCash.AutoSize = True
        Me.lbl_FixedCash.Location = New System.Drawing.Point(150, 180)
        Me.lbl_FixedCash.Size = New System.Drawing.Size(150, 12)
        Me.lbl_FixedCash.Text = "0.00"
        Me.lbl_FixedCash.Name = "lbl_FixedCash"
        Me.lbl_FixedCash.TabIndex = 40
        '
        'myPic_5
        '
        Me.myPic_5.AutoSize = True
        Me.myPic_5.Location = New System.Drawing.Point(20, 208)
        Me.myPic_5.Size = New System.Drawing.Size(110, 12)
        Me.myPic_5.Text = "活期存款"
        Me.myPic_5.Name = "myPic_5"
        Me.myPic_5.TabIndex = 41
        '
        'lbl_FixedLive
        '
        Me.lbl_FixedLive.AutoSize = True
        Me.lbl_FixedLive.Location = New System.Drawing.Point(150, 208)
        Me.lbl_FixedLive.Size = New System.Drawing.Size(150, 12)
        Me.lbl_FixedLive.Text = "0.00"
        Me.lbl_FixedLive.Name = "lbl_FixedLive"
        Me.lbl_FixedLive.TabIndex = 42
        '
        'myPic_6
        '
        Me.myPic_6.AutoSize = True
        Me.myPic_6.Location = New System.Drawing.Point(20, 236)
        Me.myPic_6.Size = New System.Drawing.Size(110, 12)
        Me.myPic_6.Text = "定期及其他存款"
        Me.myPic_6.Name = "myPic_6"
        Me.myPic_6.TabIndex = 43
        '
        'lbl_FixedOtherSave
        '
        Me.lbl_FixedOtherSave.AutoSize = True
        Me.lbl_FixedOtherSave.Location = New System.Drawing.Point(150, 236)
        Me.lbl_FixedOtherSave.Size = New System.Drawing.Size(150, 12)
        Me.lbl_FixedOtherSave.Text = "0.00"
        Me.lbl_FixedOtherSave.Name = "lbl_FixedOtherSave"
        Me.lbl_FixedOtherSave.TabIndex = 44
        '
        'myPic_7
        '
        Me.myPic_7.AutoSize = True
        Me.myPic_7.Location = New System.Drawing.Point(20, 264)
        Me.myPic_7.Size = New System.Drawing.Size(110, 12)
        Me.myPic_7.Text = "应收款"
        Me.myPic_7.Name = "myPic_7"
        Me.myPic_7.TabIndex = 45
        '
        'lbl_FixedOwe
        '
        Me.lbl_FixedOwe.AutoSize = True
        Me.lbl_FixedOwe.Location = New System.Drawing.Point(150, 264)
        Me.lbl_FixedOwe.Size = New System.Drawing.Size(150, 12)
        Me.lbl_FixedOwe.Text = "0.00"
        Me.lbl_FixedOwe.Name = "lbl_FixedOwe"
        Me.lbl_FixedOwe.TabIndex = 46
        '
        'myPic_8
        '
        Me.myPic_8.AutoSize = True
        Me.myPic_8.Location = New System.Drawing.Point(20, 292)
        Me.myPic_8.Size = New System.Drawing.Size(110, 12)
        Me.myPic_8.Text = "固定资产"
        Me.myPic_8.Name = "myPic_8"
        Me.myPic_8.TabIndex = 47
        '
        'lbl_FixedBook
        '
        Me.lbl_FixedBook.AutoSize = True
        Me.lbl_FixedBook.Location = New System.Drawing.Point(150, 292)
        Me.lbl_FixedBook.Size = New System.Drawing.Size(150, 12)
        Me.lbl_FixedBook.Text = "0.00"
        Me.lbl_FixedBook.Name = "lbl_FixedBook"
        Me.lbl_FixedBook.TabIndex = 48
        '
        'myPic_9
        '
        Me.myPic_9.AutoSize = True
        Me.myPic_9.Location = New System.Drawing.Point(20, 320)
        Me.myPic_9.Size = New System.Drawing.Size(110, 12)
        Me.myPic_9.Text = "资产合计"
        Me.myPic_9.Name = "myPic_9"
        Me.myPic_9.TabIndex = 49
        '
        'lbl_FixedSum
        '
        Me.lbl_FixedSum.AutoSize = True
        Me.lbl_FixedSum.Location = New System.Drawing.Point(150, 320)
        Me.lbl_FixedSum.Size = New System.Drawing.Size(150, 12)
        Me.lbl_FixedSum.Text = "0.00"
        Me.lbl_FixedSum.Name = "lbl_FixedSum"
        Me.lbl_FixedSum.TabIndex = 50
        '
        'myPic_10
        '
        Me.myPic_10.AutoSize = True
        Me.myPic_10.Location = New System.Drawing.Point(20, 348)
        Me.myPic_10.Size = New System.Drawing.Size(110, 12)
        Me.myPic_10.Text = "可用资产"
        Me.myPic_10.Name = "myPic_10"
        Me.myPic_10.TabIndex = 51
        '
        'lblCanUseAssets
        '
        Me.lblCanUseAssets.AutoSize = True
        Me.lblCanUseAssets.Location = New System.Drawing.Point(150, 348)
        Me.lblCanUseAssets.Size = New System.Drawing.Size(150, 12)
        Me.lblCanUseAssets.Text = "0.00"
        Me.lblCanUseAssets.Name = "lblCanUseAssets"
        Me.lblCanUseAssets.TabIndex = 52
        '
        'myPic_11
        '
        Me.myPic_11.AutoSize = True
        Me.myPic_11.Location = New System.Drawing.Point(460, 180)
        Me.myPic_11.Size = New System.Drawing.Size(110, 12)
        Me.myPic_11.Text = "银行贷款"
        Me.myPic_11.Name = "myPic_11"
        Me.myPic_11.TabIndex = 53
        '
        'lbl_DebtBank
        '
        Me.lbl_DebtBank.AutoSize = True
        Me.lbl_DebtBank.Location = New System.Drawing.Point(590, 180)
        Me.lbl_DebtBank.Size = New System.Drawing.Size(150, 12)
        Me.lbl_DebtBank.Text = "0.00"
        Me.lbl_DebtBank.Name = "lbl_DebtBank"
        Me.lbl_DebtBank.TabIndex = 54
        '
        'myPic_12
        '
        Me.myPic_12.AutoSize = True
        Me.myPic_12.Location = New System.Drawing.Point(460, 208)
        Me.myPic_12.Size = New System.Drawing.Size(110, 12)
        Me.myPic_12.Text = "信用卡欠款"
        Me.myPic_12.Name = "myPic_12"
        Me.myPic_12.TabIndex = 55
        '
        'lbl_DebtCard
        '
        Me.lbl_DebtCard.AutoSize = True
        Me.lbl_DebtCard.Location = New System.Drawing.Point(590, 208)
        Me.lbl_DebtCard.Size = New System.Drawing.Size(150, 12)
        Me.lbl_DebtCard.Text = "0.00"
        Me.lbl_DebtCard.Name = "lbl_DebtCard"
        Me.lbl_DebtCard.TabIndex = 56
        '
        'myPic_13
        '
        Me.myPic_13.AutoSize = True
        Me.myPic_13.Location = New System.Drawing.Point(460, 236)
        Me.myPic_13.Size = New System.Drawing.Size(110, 12)
        Me.myPic_13.Text = "其他欠款"
        Me.myPic_13.Name = "myPic_13"
        Me.myPic_13.TabIndex = 57
        '
        'lbl_DebtCash
        '
        Me.lbl_DebtCash.AutoSize = True
        Me.lbl_DebtCash.Location = New System.Drawing.Point(590, 236)
        Me.lbl_DebtCash.Size = New System.Drawing.Size(150, 12)
        Me.lbl_DebtCash.Text = "0.00"
        Me.lbl_DebtCash.Name = "lbl_DebtCash"
        Me.lbl_DebtCash.TabIndex = 58
        '
        'myPic_14
        '
        Me.myPic_14.AutoSize = True
        Me.myPic_14.Location = New System.Drawing.Point(460, 264)
        Me.myPic_14.Size = New System.Drawing.Size(110, 12)
        Me.myPic_14.Text = "负债合计"
        Me.myPic_14.Name = "myPic_14"
        Me.myPic_14.TabIndex = 59
        '
        'lbl_DebtSum
        '
        Me.lbl_DebtSum.AutoSize = True
        Me.lbl_DebtSum.Location = New System.Drawing.Point(590, 264)
        Me.lbl_DebtSum.Size = New System.Drawing.Size(150, 12)
        Me.lbl_DebtSum.Text = "0.00"
        Me.lbl_DebtSum.Name = "lbl_DebtSum"
        Me.lbl_DebtSum.TabIndex = 60
        '
        'myPic_ZhuFu
        '
        Me.myPic_ZhuFu.AutoSize = True
        Me.myPic_ZhuFu.Location = New System.Drawing.Point(460, 292)
        Me.myPic_ZhuFu.Size = New System.Drawing.Size(110, 12)
        Me.myPic_ZhuFu.Text = "净资产"
        Me.myPic_ZhuFu.Name = "myPic_ZhuFu"
        Me.myPic_ZhuFu.TabIndex = 61
        '
        'lbl_NetFixed
        '
        Me.lbl_NetFixed.AutoSize = True
        Me.lbl_NetFixed.Location = New System.Drawing.Point(590, 292)
        Me.lbl_NetFixed.Size = New System.Drawing.Size(150, 12)
        Me.lbl_NetFixed.Text = "0.00"
        Me.lbl_NetFixed.Name = "lbl_NetFixed"
        Me.lbl_NetFixed.TabIndex = 62
        '
        'LinkLabel8
        '
        Me.LinkLabel8.AutoSize = True
        Me.LinkLabel8.Location = New System.Drawing.Point(20, 400)
        Me.LinkLabel8.Size = New System.Drawing.Size(80, 12)
        Me.LinkLabel8.Text = "活期存款明细"
        Me.LinkLabel8.Name = "LinkLabel8"
        Me.LinkLabel8.TabIndex = 63
        '
        'LinkLabel9
        '
        Me.LinkLabel9.AutoSize = True
        Me.LinkLabel9.Location = New System.Drawing.Point(140, 400)
        Me.LinkLabel9.Size = New System.Drawing.Size(80, 12)
        Me.LinkLabel9.Text = "今日收支明细"
        Me.LinkLabel9.Name = "LinkLabel9"
        Me.LinkLabel9.TabIndex = 64
        '
        'llbRefresh
        '
        Me.llbRefresh.AutoSize = True
        Me.llbRefresh.Location = New System.Drawing.Point(860, 15)
        Me.llbRefresh.Size = New System.Drawing.Size(40, 12)
        Me.llbRefresh.Text = "刷新"
        Me.llbRefresh.Name = "llbRefresh"
        Me.llbRefresh.TabIndex = 65
        '
        'chartPanel
        '
        Me.chartPanel.Controls.Add(Me.cmdOutputChart)
        Me.chartPanel.Controls.Add(Me.lbl_Sum)
        Me.chartPanel.Controls.Add(Me.gbStyle)
        Me.chartPanel.Controls.Add(Me.DataPivotChart)
        Me.chartPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chartPanel.Name = "chartPanel"
        Me.chartPanel.TabIndex = 66
        '
        'DataPivotChart
        '
        Me.DataPivotChart.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.DataPivotChart.Location = New System.Drawing.Point(0, 40)
        Me.DataPivotChart.Size = New System.Drawing.Size(940, 420)
        Me.DataPivotChart.Name = "DataPivotChart"
        Me.DataPivotChart.TabIndex = 67
        '
        'gbStyle
        '
        Me.gbStyle.Controls.Add(Me.rb3D)
        Me.gbStyle.Controls.Add(Me.rb2D)
        Me.gbStyle.Location = New System.Drawing.Point(10, 0)
        Me.gbStyle.Size = New System.Drawing.Size(160, 38)
        Me.gbStyle.Text = "图表样式"
        Me.gbStyle.Name = "gbStyle"
        Me.gbStyle.TabIndex = 68
        '
        'rb2D
        '
        Me.rb2D.AutoSize = True
        Me.rb2D.Location = New System.Drawing.Point(10, 15)
        Me.rb2D.Size = New System.Drawing.Size(50, 16)
        Me.rb2D.Text = "平面"
        Me.rb2D.Name = "rb2D"
        Me.rb2D.TabIndex = 69
        '
        'rb3D
        '
        Me.rb3D.AutoSize = True
        Me.rb3D.Location = New System.Drawing.Point(80, 15)
        Me.rb3D.Size = New System.Drawing.Size(50, 16)
        Me.rb3D.Text = "立体"
        Me.rb3D.Name = "rb3D"
        Me.rb3D.TabIndex = 70
        '
        'lbl_Sum
        '
        Me.lbl_Sum.AutoSize = True
        Me.lbl_Sum.Location = New System.Drawing.Point(200, 15)
        Me.lbl_Sum.Size = New System.Drawing.Size(100, 12)
        Me.lbl_Sum.Name = "lbl_Sum"
        Me.lbl_Sum.TabIndex = 71
        '
        'cmdOutputChart
        '
        Me.cmdOutputChart.Location = New System.Drawing.Point(840, 8)
        Me.cmdOutputChart.Size = New System.Drawing.Size(90, 25)
        Me.cmdOutputChart.Text = "导出图表"
        Me.cmdOutputChart.Name = "cmdOutputChart"
        Me.cmdOutputChart.TabIndex = 72
        '
        'chartPanel_1
        '
        Me.chartPanel_1.Controls.Add(Me.cmdOutputChart1)
        Me.chartPanel_1.Controls.Add(Me.lbl_Sum_1)
        Me.chartPanel_1.Controls.Add(Me.gbStyle_1)
        Me.chartPanel_1.Controls.Add(Me.DataPivotChart_1)
        Me.chartPanel_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chartPanel_1.Name = "chartPanel_1"
        Me.chartPanel_1.TabIndex = 73
        '
        'DataPivotChart_1
        '
        Me.DataPivotChart_1.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.DataPivotChart_1.Location = New System.Drawing.Point(0, 40)
        Me.DataPivotChart_1.Size = New System.Drawing.Size(940, 420)
        Me.DataPivotChart_1.Name = "DataPivotChart_1"
        Me.DataPivotChart_1.TabIndex = 74
        '
        'gbStyle_1
        '
        Me.gbStyle_1.Controls.Add(Me.rb3D_1)
        Me.gbStyle_1.Controls.Add(Me.rb2D_1)
        Me.gbStyle_1.Location = New System.Drawing.Point(10, 0)
        Me.gbStyle_1.Size = New System.Drawing.Size(160, 38)
        Me.gbStyle_1.Text = "图表样式"
        Me.gbStyle_1.Name = "gbStyle_1"
        Me.gbStyle_1.TabIndex = 75
        '
        'rb2D_1
        '
        Me.rb2D_1.AutoSize = True
        Me.rb2D_1.Location = New System.Drawing.Point(10, 15)
        Me.rb2D_1.Size = New System.Drawing.Size(50, 16)
        Me.rb2D_1.Text = "平面"
        Me.rb2D_1.Name = "rb2D_1"
        Me.rb2D_1.TabIndex = 76
        '
        'rb3D_1
        '
        Me.rb3D_1.AutoSize = True
        Me.rb3D_1.Location = New System.Drawing.Point(80, 15)
        Me.rb3D_1.Size = New System.Drawing.Size(50, 16)
        Me.rb3D_1.Text = "立体"
        Me.rb3D_1.Name = "rb3D_1"
        Me.rb3D_1.TabIndex = 77
        '
        'lbl_Sum_1
        '
        Me.lbl_Sum_1.AutoSize = True
        Me.lbl_Sum_1.Location = New System.Drawing.Point(200, 15)
        Me.lbl_Sum_1.Size = New System.Drawing.Size(100, 12)
        Me.lbl_Sum_1.Name = "lbl_Sum_1"
        Me.lbl_Sum_1.TabIndex = 78
        '
        'cmdOutputChart1
        '
        Me.cmdOutputChart1.Location = New System.Drawing.Point(840, 8)
        Me.cmdOutputChart1.Size = New System.Drawing.Size(90, 25)
        Me.cmdOutputChart1.Text = "导出图表"
        Me.cmdOutputChart1.Name = "cmdOutputChart1"
        Me.cmdOutputChart1.TabIndex = 79
        '
        'myTimer
        '
        Me.myTimer.Interval = 1000
        '
        'myChartSaveFileDialog
        '
        Me.myChartSaveFileDialog.Filter = "JPEG(*.jpg)|*.jpg|PNG(*.png)|*.png|GIF(*.gif)|*.gif|BMP(*.bmp)|*.bmp"
        '
        'Frm_Main_Home_Page
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(984, 661)
        Me.Controls.Add(Me.tabFinanceHome)
        Me.Controls.Add(Me.lblFinancialKnowlage)
        Me.Controls.Add(Me.lblAtert)
        Me.Controls.Add(Me.picAlert)
        Me.Controls.Add(Me.lblXingZuo)
        Me.Controls.Add(Me.picXingZuo)
        Me.Controls.Add(Me.lblShengXiao)
        Me.Controls.Add(Me.picShengXiao)
        Me.Controls.Add(Me.lblDiary)
        Me.Controls.Add(Me.lblHoliday)
        Me.Controls.Add(Me.lbl_LocalTime)
        Me.Controls.Add(Me.panelTime)
        Me.Name = "Frm_Main_Home_Page"
        Me.Text = "家庭账务首页"
        CType(Me.picHour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHour1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMinute, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMinute1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSec1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataPivotChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataPivotChart_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbStyle_1.ResumeLayout(False)
        Me.gbStyle_1.PerformLayout()
        Me.chartPanel_1.ResumeLayout(False)
        Me.chartPanel_1.PerformLayout()
        Me.gbStyle.ResumeLayout(False)
        Me.gbStyle.PerformLayout()
        Me.chartPanel.ResumeLayout(False)
        Me.chartPanel.PerformLayout()
        Me.cPanel.ResumeLayout(False)
        Me.cPanel.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.tabFinanceHome.ResumeLayout(False)
        Me.panelTime.ResumeLayout(False)
        Me.panelTime.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
