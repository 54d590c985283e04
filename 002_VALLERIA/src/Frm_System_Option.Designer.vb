<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_System_Option
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabMain = New System.Windows.Forms.TabControl()
        Me.TabPageBaseInfo = New System.Windows.Forms.TabPage()
        Me.gbBaseInfoSetting = New System.Windows.Forms.GroupBox()
        Me.cbAutoRun = New System.Windows.Forms.CheckBox()
        Me.cbPlayBackgroundSoundOnStartup = New System.Windows.Forms.CheckBox()
        Me.cbDisplayHomePageOnStartUp = New System.Windows.Forms.CheckBox()
        Me.cbRememberUserOnLastLogin = New System.Windows.Forms.CheckBox()
        Me.cbApplicationMinimizeHideNotify = New System.Windows.Forms.CheckBox()
        Me.cbDisplaySuspendWindow = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDefaultOpenWindow = New System.Windows.Forms.ComboBox()
        Me.gbBgSound = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txt_ListeningPath = New System.Windows.Forms.TextBox()
        Me.CmdEditAnswer = New System.Windows.Forms.Button()
        Me.cmd_FuZhuInput = New System.Windows.Forms.Button()
        Me.lblAllTime = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txt_FileName_1 = New System.Windows.Forms.TextBox()
        Me.CmdAccessToExcel_T = New System.Windows.Forms.Button()
        Me.cmd_FuZhuInput_1 = New System.Windows.Forms.Button()
        Me.lblRatio = New System.Windows.Forms.Label()
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.TabPageDataDisplay = New System.Windows.Forms.TabPage()
        Me.gbDisplaySetting = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericUpDownPayout = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NumericUpDownIncome = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.NumericUpDownWithdraw = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.gbDataDisplayWay = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtDataDefaultDisplayWay = New System.Windows.Forms.ComboBox()
        Me.gbDataDisplayColor = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtColor1 = New System.Windows.Forms.TextBox()
        Me.CmdCustomColor1 = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtColor2 = New System.Windows.Forms.TextBox()
        Me.CmdCustomColor2 = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtColor3 = New System.Windows.Forms.TextBox()
        Me.CmdCustomColor3 = New System.Windows.Forms.Button()
        Me.TabPageSecurity = New System.Windows.Forms.TabPage()
        Me.gbBackupSetting = New System.Windows.Forms.GroupBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtBackupPath = New System.Windows.Forms.TextBox()
        Me.CmdBrowser = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.NumericUpDownDataAutoBackupPeriod = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cbAutoBackupOnExitSystem = New System.Windows.Forms.CheckBox()
        Me.LabelBackupImage = New System.Windows.Forms.Label()
        Me.cbDefaultBackupImage = New System.Windows.Forms.ComboBox()
        Me.LabelBackupDataFile = New System.Windows.Forms.Label()
        Me.cbDefaultBackupDataFile = New System.Windows.Forms.ComboBox()
        Me.LabelDataPath = New System.Windows.Forms.Label()
        Me.txt_Data_Path = New System.Windows.Forms.TextBox()
        Me.CmdOwnerGetAccess = New System.Windows.Forms.Button()
        Me.LabelExcelPath = New System.Windows.Forms.Label()
        Me.txt_SF_File_Path_1 = New System.Windows.Forms.TextBox()
        Me.CmdAccessToExcel = New System.Windows.Forms.Button()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.nudComputerLeisureTimeAllowed = New System.Windows.Forms.NumericUpDown()
        Me.tpBankRate = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LabelSortHeight = New System.Windows.Forms.Label()
        Me.txtCurrentLiveRate = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtInterestTaxRate = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtCurrRateThreeMon = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtCurrRateHalf = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtCurrRateOne = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtCurrRateTwo = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtCurrRateThree = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtCurrRateFive = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtCurrRateOne1 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtCurrRateThree1 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtCurrRateFive1 = New System.Windows.Forms.TextBox()
        Me.tpOther = New System.Windows.Forms.TabPage()
        Me.gbOtherSetting = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtGanZiCalc = New System.Windows.Forms.ComboBox()
        Me.gbType = New System.Windows.Forms.GroupBox()
        Me.cbIntHourTimeSpeech = New System.Windows.Forms.RadioButton()
        Me.cbHalfHourTimeSpeech = New System.Windows.Forms.RadioButton()
        Me.cbTenMinuteTimeSpeech = New System.Windows.Forms.RadioButton()
        Me.CmdRecoveryDefaultData = New System.Windows.Forms.Button()
        Me.CmdConfirm = New System.Windows.Forms.Button()
        Me.CmdCancel = New System.Windows.Forms.Button()
        Me.ColorDialogSystemSetting = New System.Windows.Forms.ColorDialog()
        Me.FolderBrowserDialogSystemSetting = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TabMain.SuspendLayout()
        Me.TabPageBaseInfo.SuspendLayout()
        Me.gbBaseInfoSetting.SuspendLayout()
        Me.gbBgSound.SuspendLayout()
        Me.TabPageDataDisplay.SuspendLayout()
        Me.gbDisplaySetting.SuspendLayout()
        Me.gbDataDisplayWay.SuspendLayout()
        Me.gbDataDisplayColor.SuspendLayout()
        Me.TabPageSecurity.SuspendLayout()
        Me.gbBackupSetting.SuspendLayout()
        Me.tpBankRate.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.tpOther.SuspendLayout()
        Me.gbOtherSetting.SuspendLayout()
        Me.gbType.SuspendLayout()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPayout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownWithdraw, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownDataAutoBackupPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudComputerLeisureTimeAllowed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabMain
        '
        Me.TabMain.Controls.Add(Me.TabPageBaseInfo)
        Me.TabMain.Controls.Add(Me.TabPageDataDisplay)
        Me.TabMain.Controls.Add(Me.TabPageSecurity)
        Me.TabMain.Controls.Add(Me.tpBankRate)
        Me.TabMain.Controls.Add(Me.tpOther)
        Me.TabMain.SelectedIndex = 0
        Me.TabMain.TabIndex = 0
        Me.TabMain.Location = New System.Drawing.Point(8, 8)
        Me.TabMain.Size = New System.Drawing.Size(520, 330)
        Me.TabMain.Name = "TabMain"
        '
        'TabPageBaseInfo
        '
        Me.TabPageBaseInfo.Controls.Add(Me.gbBaseInfoSetting)
        Me.TabPageBaseInfo.Controls.Add(Me.gbBgSound)
        Me.TabPageBaseInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageBaseInfo.UseVisualStyleBackColor = True
        Me.TabPageBaseInfo.Location = New System.Drawing.Point(4, 22)
        Me.TabPageBaseInfo.Size = New System.Drawing.Size(512, 304)
        Me.TabPageBaseInfo.Name = "TabPageBaseInfo"
        Me.TabPageBaseInfo.Text = "基本设置"
        '
        'gbBaseInfoSetting
        '
        Me.gbBaseInfoSetting.Controls.Add(Me.cbAutoRun)
        Me.gbBaseInfoSetting.Controls.Add(Me.cbPlayBackgroundSoundOnStartup)
        Me.gbBaseInfoSetting.Controls.Add(Me.cbDisplayHomePageOnStartUp)
        Me.gbBaseInfoSetting.Controls.Add(Me.cbRememberUserOnLastLogin)
        Me.gbBaseInfoSetting.Controls.Add(Me.cbApplicationMinimizeHideNotify)
        Me.gbBaseInfoSetting.Controls.Add(Me.cbDisplaySuspendWindow)
        Me.gbBaseInfoSetting.Controls.Add(Me.Label1)
        Me.gbBaseInfoSetting.Controls.Add(Me.txtDefaultOpenWindow)
        Me.gbBaseInfoSetting.TabStop = False
        Me.gbBaseInfoSetting.Location = New System.Drawing.Point(8, 6)
        Me.gbBaseInfoSetting.Size = New System.Drawing.Size(496, 130)
        Me.gbBaseInfoSetting.Name = "gbBaseInfoSetting"
        Me.gbBaseInfoSetting.Text = "启动设置"
        '
        'cbAutoRun
        '
        Me.cbAutoRun.UseVisualStyleBackColor = True
        Me.cbAutoRun.Location = New System.Drawing.Point(14, 22)
        Me.cbAutoRun.Size = New System.Drawing.Size(220, 16)
        Me.cbAutoRun.Name = "cbAutoRun"
        Me.cbAutoRun.Text = "开机时自动运行本系统"
        '
        'cbPlayBackgroundSoundOnStartup
        '
        Me.cbPlayBackgroundSoundOnStartup.UseVisualStyleBackColor = True
        Me.cbPlayBackgroundSoundOnStartup.Location = New System.Drawing.Point(254, 22)
        Me.cbPlayBackgroundSoundOnStartup.Size = New System.Drawing.Size(220, 16)
        Me.cbPlayBackgroundSoundOnStartup.Name = "cbPlayBackgroundSoundOnStartup"
        Me.cbPlayBackgroundSoundOnStartup.Text = "启动时播放背景音乐"
        '
        'cbDisplayHomePageOnStartUp
        '
        Me.cbDisplayHomePageOnStartUp.UseVisualStyleBackColor = True
        Me.cbDisplayHomePageOnStartUp.Location = New System.Drawing.Point(14, 46)
        Me.cbDisplayHomePageOnStartUp.Size = New System.Drawing.Size(220, 16)
        Me.cbDisplayHomePageOnStartUp.Name = "cbDisplayHomePageOnStartUp"
        Me.cbDisplayHomePageOnStartUp.Text = "启动时显示家庭账务首页"
        '
        'cbRememberUserOnLastLogin
        '
        Me.cbRememberUserOnLastLogin.UseVisualStyleBackColor = True
        Me.cbRememberUserOnLastLogin.Location = New System.Drawing.Point(254, 46)
        Me.cbRememberUserOnLastLogin.Size = New System.Drawing.Size(220, 16)
        Me.cbRememberUserOnLastLogin.Name = "cbRememberUserOnLastLogin"
        Me.cbRememberUserOnLastLogin.Text = "记住最后一次登录的用户"
        '
        'cbApplicationMinimizeHideNotify
        '
        Me.cbApplicationMinimizeHideNotify.UseVisualStyleBackColor = True
        Me.cbApplicationMinimizeHideNotify.Location = New System.Drawing.Point(14, 70)
        Me.cbApplicationMinimizeHideNotify.Size = New System.Drawing.Size(220, 16)
        Me.cbApplicationMinimizeHideNotify.Name = "cbApplicationMinimizeHideNotify"
        Me.cbApplicationMinimizeHideNotify.Text = "最小化时隐藏到系统托盘"
        '
        'cbDisplaySuspendWindow
        '
        Me.cbDisplaySuspendWindow.UseVisualStyleBackColor = True
        Me.cbDisplaySuspendWindow.Location = New System.Drawing.Point(254, 70)
        Me.cbDisplaySuspendWindow.Size = New System.Drawing.Size(220, 16)
        Me.cbDisplaySuspendWindow.Name = "cbDisplaySuspendWindow"
        Me.cbDisplaySuspendWindow.Text = "显示悬浮窗"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 100)
        Me.Label1.Size = New System.Drawing.Size(100, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "默认打开窗口："
        '
        'txtDefaultOpenWindow
        '
        Me.txtDefaultOpenWindow.FormattingEnabled = True
        Me.txtDefaultOpenWindow.Location = New System.Drawing.Point(118, 96)
        Me.txtDefaultOpenWindow.Size = New System.Drawing.Size(200, 20)
        Me.txtDefaultOpenWindow.Name = "txtDefaultOpenWindow"
        '
        'gbBgSound
        '
        Me.gbBgSound.Controls.Add(Me.Label24)
        Me.gbBgSound.Controls.Add(Me.txt_ListeningPath)
        Me.gbBgSound.Controls.Add(Me.CmdEditAnswer)
        Me.gbBgSound.Controls.Add(Me.cmd_FuZhuInput)
        Me.gbBgSound.Controls.Add(Me.lblAllTime)
        Me.gbBgSound.Controls.Add(Me.Label22)
        Me.gbBgSound.Controls.Add(Me.txt_FileName_1)
        Me.gbBgSound.Controls.Add(Me.CmdAccessToExcel_T)
        Me.gbBgSound.Controls.Add(Me.cmd_FuZhuInput_1)
        Me.gbBgSound.Controls.Add(Me.lblRatio)
        Me.gbBgSound.Controls.Add(Me.AxWindowsMediaPlayer1)
        Me.gbBgSound.TabStop = False
        Me.gbBgSound.Location = New System.Drawing.Point(8, 142)
        Me.gbBgSound.Size = New System.Drawing.Size(496, 150)
        Me.gbBgSound.Name = "gbBgSound"
        Me.gbBgSound.Text = "背景音乐"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(14, 26)
        Me.Label24.Size = New System.Drawing.Size(70, 12)
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "背景音乐："
        '
        'txt_ListeningPath
        '
        Me.txt_ListeningPath.AllowDrop = True
        Me.txt_ListeningPath.Location = New System.Drawing.Point(88, 22)
        Me.txt_ListeningPath.Size = New System.Drawing.Size(260, 21)
        Me.txt_ListeningPath.Name = "txt_ListeningPath"
        '
        'CmdEditAnswer
        '
        Me.CmdEditAnswer.UseVisualStyleBackColor = True
        Me.CmdEditAnswer.Location = New System.Drawing.Point(354, 21)
        Me.CmdEditAnswer.Size = New System.Drawing.Size(60, 23)
        Me.CmdEditAnswer.Name = "CmdEditAnswer"
        Me.CmdEditAnswer.Text = "浏览..."
        '
        'cmd_FuZhuInput
        '
        Me.cmd_FuZhuInput.UseVisualStyleBackColor = True
        Me.cmd_FuZhuInput.Location = New System.Drawing.Point(420, 21)
        Me.cmd_FuZhuInput.Size = New System.Drawing.Size(60, 23)
        Me.cmd_FuZhuInput.Name = "cmd_FuZhuInput"
        Me.cmd_FuZhuInput.Text = "试听"
        '
        'lblAllTime
        '
        Me.lblAllTime.AutoSize = True
        Me.lblAllTime.Location = New System.Drawing.Point(88, 48)
        Me.lblAllTime.Size = New System.Drawing.Size(100, 12)
        Me.lblAllTime.Name = "lblAllTime"
        Me.lblAllTime.Text = "00:00:00"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(14, 76)
        Me.Label22.Size = New System.Drawing.Size(70, 12)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "提示音乐："
        '
        'txt_FileName_1
        '
        Me.txt_FileName_1.AllowDrop = True
        Me.txt_FileName_1.Location = New System.Drawing.Point(88, 72)
        Me.txt_FileName_1.Size = New System.Drawing.Size(260, 21)
        Me.txt_FileName_1.Name = "txt_FileName_1"
        '
        'CmdAccessToExcel_T
        '
        Me.CmdAccessToExcel_T.UseVisualStyleBackColor = True
        Me.CmdAccessToExcel_T.Location = New System.Drawing.Point(354, 71)
        Me.CmdAccessToExcel_T.Size = New System.Drawing.Size(60, 23)
        Me.CmdAccessToExcel_T.Name = "CmdAccessToExcel_T"
        Me.CmdAccessToExcel_T.Text = "浏览..."
        '
        'cmd_FuZhuInput_1
        '
        Me.cmd_FuZhuInput_1.UseVisualStyleBackColor = True
        Me.cmd_FuZhuInput_1.Location = New System.Drawing.Point(420, 71)
        Me.cmd_FuZhuInput_1.Size = New System.Drawing.Size(60, 23)
        Me.cmd_FuZhuInput_1.Name = "cmd_FuZhuInput_1"
        Me.cmd_FuZhuInput_1.Text = "试听"
        '
        'lblRatio
        '
        Me.lblRatio.AutoSize = True
        Me.lblRatio.Location = New System.Drawing.Point(88, 98)
        Me.lblRatio.Size = New System.Drawing.Size(100, 12)
        Me.lblRatio.Name = "lblRatio"
        Me.lblRatio.Text = "速度:1"
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Enabled = True
        Me.AxWindowsMediaPlayer1.Visible = False
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(14, 118)
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(466, 26)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        '
        'TabPageDataDisplay
        '
        Me.TabPageDataDisplay.Controls.Add(Me.gbDisplaySetting)
        Me.TabPageDataDisplay.Controls.Add(Me.gbDataDisplayWay)
        Me.TabPageDataDisplay.Controls.Add(Me.gbDataDisplayColor)
        Me.TabPageDataDisplay.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDataDisplay.UseVisualStyleBackColor = True
        Me.TabPageDataDisplay.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDataDisplay.Size = New System.Drawing.Size(512, 304)
        Me.TabPageDataDisplay.Name = "TabPageDataDisplay"
        Me.TabPageDataDisplay.Text = "数据显示"
        '
        'gbDisplaySetting
        '
        Me.gbDisplaySetting.Controls.Add(Me.Label2)
        Me.gbDisplaySetting.Controls.Add(Me.NumericUpDownPayout)
        Me.gbDisplaySetting.Controls.Add(Me.Label3)
        Me.gbDisplaySetting.Controls.Add(Me.Label4)
        Me.gbDisplaySetting.Controls.Add(Me.NumericUpDownIncome)
        Me.gbDisplaySetting.Controls.Add(Me.Label5)
        Me.gbDisplaySetting.Controls.Add(Me.Label6)
        Me.gbDisplaySetting.Controls.Add(Me.NumericUpDownWithdraw)
        Me.gbDisplaySetting.Controls.Add(Me.Label7)
        Me.gbDisplaySetting.TabStop = False
        Me.gbDisplaySetting.Location = New System.Drawing.Point(8, 6)
        Me.gbDisplaySetting.Size = New System.Drawing.Size(496, 100)
        Me.gbDisplaySetting.Name = "gbDisplaySetting"
        Me.gbDisplaySetting.Text = "数据显示期间"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 24)
        Me.Label2.Size = New System.Drawing.Size(110, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "支出管理显示最近"
        '
        'NumericUpDownPayout
        '
        Me.NumericUpDownPayout.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.NumericUpDownPayout.Location = New System.Drawing.Point(130, 20)
        Me.NumericUpDownPayout.Size = New System.Drawing.Size(60, 21)
        Me.NumericUpDownPayout.Name = "NumericUpDownPayout"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(196, 24)
        Me.Label3.Size = New System.Drawing.Size(50, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "个月"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 48)
        Me.Label4.Size = New System.Drawing.Size(110, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "收入管理显示最近"
        '
        'NumericUpDownIncome
        '
        Me.NumericUpDownIncome.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.NumericUpDownIncome.Location = New System.Drawing.Point(130, 44)
        Me.NumericUpDownIncome.Size = New System.Drawing.Size(60, 21)
        Me.NumericUpDownIncome.Name = "NumericUpDownIncome"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(196, 48)
        Me.Label5.Size = New System.Drawing.Size(50, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "个月"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(14, 72)
        Me.Label6.Size = New System.Drawing.Size(110, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "银行存取显示最近"
        '
        'NumericUpDownWithdraw
        '
        Me.NumericUpDownWithdraw.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.NumericUpDownWithdraw.Location = New System.Drawing.Point(130, 68)
        Me.NumericUpDownWithdraw.Size = New System.Drawing.Size(60, 21)
        Me.NumericUpDownWithdraw.Name = "NumericUpDownWithdraw"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(196, 72)
        Me.Label7.Size = New System.Drawing.Size(50, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "个月"
        '
        'gbDataDisplayWay
        '
        Me.gbDataDisplayWay.Controls.Add(Me.Label21)
        Me.gbDataDisplayWay.Controls.Add(Me.txtDataDefaultDisplayWay)
        Me.gbDataDisplayWay.TabStop = False
        Me.gbDataDisplayWay.Location = New System.Drawing.Point(8, 112)
        Me.gbDataDisplayWay.Size = New System.Drawing.Size(496, 50)
        Me.gbDataDisplayWay.Name = "gbDataDisplayWay"
        Me.gbDataDisplayWay.Text = "数据显示方式"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(14, 24)
        Me.Label21.Size = New System.Drawing.Size(110, 12)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "数据默认显示方式："
        '
        'txtDataDefaultDisplayWay
        '
        Me.txtDataDefaultDisplayWay.FormattingEnabled = True
        Me.txtDataDefaultDisplayWay.Location = New System.Drawing.Point(130, 20)
        Me.txtDataDefaultDisplayWay.Size = New System.Drawing.Size(120, 20)
        Me.txtDataDefaultDisplayWay.Name = "txtDataDefaultDisplayWay"
        '
        'gbDataDisplayColor
        '
        Me.gbDataDisplayColor.Controls.Add(Me.Label16)
        Me.gbDataDisplayColor.Controls.Add(Me.txtColor1)
        Me.gbDataDisplayColor.Controls.Add(Me.CmdCustomColor1)
        Me.gbDataDisplayColor.Controls.Add(Me.Label18)
        Me.gbDataDisplayColor.Controls.Add(Me.txtColor2)
        Me.gbDataDisplayColor.Controls.Add(Me.CmdCustomColor2)
        Me.gbDataDisplayColor.Controls.Add(Me.Label20)
        Me.gbDataDisplayColor.Controls.Add(Me.txtColor3)
        Me.gbDataDisplayColor.Controls.Add(Me.CmdCustomColor3)
        Me.gbDataDisplayColor.TabStop = False
        Me.gbDataDisplayColor.Location = New System.Drawing.Point(8, 168)
        Me.gbDataDisplayColor.Size = New System.Drawing.Size(496, 104)
        Me.gbDataDisplayColor.Name = "gbDataDisplayColor"
        Me.gbDataDisplayColor.Text = "数据显示颜色"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(14, 24)
        Me.Label16.Size = New System.Drawing.Size(110, 12)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "选中行的颜色："
        '
        'txtColor1
        '
        Me.txtColor1.ReadOnly = True
        Me.txtColor1.Location = New System.Drawing.Point(130, 20)
        Me.txtColor1.Size = New System.Drawing.Size(100, 21)
        Me.txtColor1.Name = "txtColor1"
        '
        'CmdCustomColor1
        '
        Me.CmdCustomColor1.UseVisualStyleBackColor = True
        Me.CmdCustomColor1.Location = New System.Drawing.Point(236, 19)
        Me.CmdCustomColor1.Size = New System.Drawing.Size(60, 23)
        Me.CmdCustomColor1.Name = "CmdCustomColor1"
        Me.CmdCustomColor1.Text = "选择..."
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(14, 50)
        Me.Label18.Size = New System.Drawing.Size(110, 12)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "当前录入的颜色："
        '
        'txtColor2
        '
        Me.txtColor2.ReadOnly = True
        Me.txtColor2.Location = New System.Drawing.Point(130, 46)
        Me.txtColor2.Size = New System.Drawing.Size(100, 21)
        Me.txtColor2.Name = "txtColor2"
        '
        'CmdCustomColor2
        '
        Me.CmdCustomColor2.UseVisualStyleBackColor = True
        Me.CmdCustomColor2.Location = New System.Drawing.Point(236, 45)
        Me.CmdCustomColor2.Size = New System.Drawing.Size(60, 23)
        Me.CmdCustomColor2.Name = "CmdCustomColor2"
        Me.CmdCustomColor2.Text = "选择..."
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(14, 76)
        Me.Label20.Size = New System.Drawing.Size(110, 12)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "表格的背景颜色："
        '
        'txtColor3
        '
        Me.txtColor3.ReadOnly = True
        Me.txtColor3.Location = New System.Drawing.Point(130, 72)
        Me.txtColor3.Size = New System.Drawing.Size(100, 21)
        Me.txtColor3.Name = "txtColor3"
        '
        'CmdCustomColor3
        '
        Me.CmdCustomColor3.UseVisualStyleBackColor = True
        Me.CmdCustomColor3.Location = New System.Drawing.Point(236, 71)
        Me.CmdCustomColor3.Size = New System.Drawing.Size(60, 23)
        Me.CmdCustomColor3.Name = "CmdCustomColor3"
        Me.CmdCustomColor3.Text = "选择..."
        '
        'TabPageSecurity
        '
        Me.TabPageSecurity.Controls.Add(Me.gbBackupSetting)
        Me.TabPageSecurity.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSecurity.UseVisualStyleBackColor = True
        Me.TabPageSecurity.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSecurity.Size = New System.Drawing.Size(512, 304)
        Me.TabPageSecurity.Name = "TabPageSecurity"
        Me.TabPageSecurity.Text = "数据安全"
        '
        'gbBackupSetting
        '
        Me.gbBackupSetting.Controls.Add(Me.Label28)
        Me.gbBackupSetting.Controls.Add(Me.txtBackupPath)
        Me.gbBackupSetting.Controls.Add(Me.CmdBrowser)
        Me.gbBackupSetting.Controls.Add(Me.Label15)
        Me.gbBackupSetting.Controls.Add(Me.NumericUpDownDataAutoBackupPeriod)
        Me.gbBackupSetting.Controls.Add(Me.Label17)
        Me.gbBackupSetting.Controls.Add(Me.cbAutoBackupOnExitSystem)
        Me.gbBackupSetting.Controls.Add(Me.LabelBackupImage)
        Me.gbBackupSetting.Controls.Add(Me.cbDefaultBackupImage)
        Me.gbBackupSetting.Controls.Add(Me.LabelBackupDataFile)
        Me.gbBackupSetting.Controls.Add(Me.cbDefaultBackupDataFile)
        Me.gbBackupSetting.Controls.Add(Me.LabelDataPath)
        Me.gbBackupSetting.Controls.Add(Me.txt_Data_Path)
        Me.gbBackupSetting.Controls.Add(Me.CmdOwnerGetAccess)
        Me.gbBackupSetting.Controls.Add(Me.LabelExcelPath)
        Me.gbBackupSetting.Controls.Add(Me.txt_SF_File_Path_1)
        Me.gbBackupSetting.Controls.Add(Me.CmdAccessToExcel)
        Me.gbBackupSetting.Controls.Add(Me.Label38)
        Me.gbBackupSetting.Controls.Add(Me.nudComputerLeisureTimeAllowed)
        Me.gbBackupSetting.TabStop = False
        Me.gbBackupSetting.Location = New System.Drawing.Point(8, 6)
        Me.gbBackupSetting.Size = New System.Drawing.Size(496, 240)
        Me.gbBackupSetting.Name = "gbBackupSetting"
        Me.gbBackupSetting.Text = "数据备份"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(14, 26)
        Me.Label28.Size = New System.Drawing.Size(100, 12)
        Me.Label28.Name = "Label28"
        Me.Label28.Text = "默认备份路径："
        '
        'txtBackupPath
        '
        Me.txtBackupPath.Location = New System.Drawing.Point(118, 22)
        Me.txtBackupPath.Size = New System.Drawing.Size(290, 21)
        Me.txtBackupPath.Name = "txtBackupPath"
        '
        'CmdBrowser
        '
        Me.CmdBrowser.UseVisualStyleBackColor = True
        Me.CmdBrowser.Location = New System.Drawing.Point(414, 21)
        Me.CmdBrowser.Size = New System.Drawing.Size(66, 23)
        Me.CmdBrowser.Name = "CmdBrowser"
        Me.CmdBrowser.Text = "浏览..."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(14, 54)
        Me.Label15.Size = New System.Drawing.Size(100, 12)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "自动备份周期："
        '
        'NumericUpDownDataAutoBackupPeriod
        '
        Me.NumericUpDownDataAutoBackupPeriod.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NumericUpDownDataAutoBackupPeriod.Location = New System.Drawing.Point(118, 50)
        Me.NumericUpDownDataAutoBackupPeriod.Size = New System.Drawing.Size(60, 21)
        Me.NumericUpDownDataAutoBackupPeriod.Name = "NumericUpDownDataAutoBackupPeriod"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(184, 54)
        Me.Label17.Size = New System.Drawing.Size(30, 12)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "天"
        '
        'cbAutoBackupOnExitSystem
        '
        Me.cbAutoBackupOnExitSystem.UseVisualStyleBackColor = True
        Me.cbAutoBackupOnExitSystem.Location = New System.Drawing.Point(254, 52)
        Me.cbAutoBackupOnExitSystem.Size = New System.Drawing.Size(200, 16)
        Me.cbAutoBackupOnExitSystem.Name = "cbAutoBackupOnExitSystem"
        Me.cbAutoBackupOnExitSystem.Text = "退出系统时自动备份数据"
        '
        'LabelBackupImage
        '
        Me.LabelBackupImage.AutoSize = True
        Me.LabelBackupImage.Location = New System.Drawing.Point(14, 82)
        Me.LabelBackupImage.Size = New System.Drawing.Size(100, 12)
        Me.LabelBackupImage.Name = "LabelBackupImage"
        Me.LabelBackupImage.Text = "默认备份图片："
        '
        'cbDefaultBackupImage
        '
        Me.cbDefaultBackupImage.FormattingEnabled = True
        Me.cbDefaultBackupImage.Location = New System.Drawing.Point(118, 78)
        Me.cbDefaultBackupImage.Size = New System.Drawing.Size(200, 20)
        Me.cbDefaultBackupImage.Name = "cbDefaultBackupImage"
        '
        'LabelBackupDataFile
        '
        Me.LabelBackupDataFile.AutoSize = True
        Me.LabelBackupDataFile.Location = New System.Drawing.Point(14, 110)
        Me.LabelBackupDataFile.Size = New System.Drawing.Size(100, 12)
        Me.LabelBackupDataFile.Name = "LabelBackupDataFile"
        Me.LabelBackupDataFile.Text = "默认备份数据："
        '
        'cbDefaultBackupDataFile
        '
        Me.cbDefaultBackupDataFile.FormattingEnabled = True
        Me.cbDefaultBackupDataFile.Location = New System.Drawing.Point(118, 106)
        Me.cbDefaultBackupDataFile.Size = New System.Drawing.Size(200, 20)
        Me.cbDefaultBackupDataFile.Name = "cbDefaultBackupDataFile"
        '
        'LabelDataPath
        '
        Me.LabelDataPath.AutoSize = True
        Me.LabelDataPath.Location = New System.Drawing.Point(14, 138)
        Me.LabelDataPath.Size = New System.Drawing.Size(100, 12)
        Me.LabelDataPath.Name = "LabelDataPath"
        Me.LabelDataPath.Text = "数据库文件："
        '
        'txt_Data_Path
        '
        Me.txt_Data_Path.Location = New System.Drawing.Point(118, 134)
        Me.txt_Data_Path.Size = New System.Drawing.Size(290, 21)
        Me.txt_Data_Path.Name = "txt_Data_Path"
        '
        'CmdOwnerGetAccess
        '
        Me.CmdOwnerGetAccess.UseVisualStyleBackColor = True
        Me.CmdOwnerGetAccess.Location = New System.Drawing.Point(414, 133)
        Me.CmdOwnerGetAccess.Size = New System.Drawing.Size(66, 23)
        Me.CmdOwnerGetAccess.Name = "CmdOwnerGetAccess"
        Me.CmdOwnerGetAccess.Text = "浏览..."
        '
        'LabelExcelPath
        '
        Me.LabelExcelPath.AutoSize = True
        Me.LabelExcelPath.Location = New System.Drawing.Point(14, 166)
        Me.LabelExcelPath.Size = New System.Drawing.Size(100, 12)
        Me.LabelExcelPath.Name = "LabelExcelPath"
        Me.LabelExcelPath.Text = "导出文件："
        '
        'txt_SF_File_Path_1
        '
        Me.txt_SF_File_Path_1.Location = New System.Drawing.Point(118, 162)
        Me.txt_SF_File_Path_1.Size = New System.Drawing.Size(290, 21)
        Me.txt_SF_File_Path_1.Name = "txt_SF_File_Path_1"
        '
        'CmdAccessToExcel
        '
        Me.CmdAccessToExcel.UseVisualStyleBackColor = True
        Me.CmdAccessToExcel.Location = New System.Drawing.Point(414, 161)
        Me.CmdAccessToExcel.Size = New System.Drawing.Size(66, 23)
        Me.CmdAccessToExcel.Name = "CmdAccessToExcel"
        Me.CmdAccessToExcel.Text = "浏览..."
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(14, 198)
        Me.Label38.Size = New System.Drawing.Size(100, 12)
        Me.Label38.Name = "Label38"
        Me.Label38.Text = "电脑空闲锁定："
        '
        'nudComputerLeisureTimeAllowed
        '
        Me.nudComputerLeisureTimeAllowed.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.nudComputerLeisureTimeAllowed.Location = New System.Drawing.Point(118, 194)
        Me.nudComputerLeisureTimeAllowed.Size = New System.Drawing.Size(60, 21)
        Me.nudComputerLeisureTimeAllowed.Name = "nudComputerLeisureTimeAllowed"
        '
        'tpBankRate
        '
        Me.tpBankRate.Controls.Add(Me.GroupBox2)
        Me.tpBankRate.Controls.Add(Me.GroupBox3)
        Me.tpBankRate.Padding = New System.Windows.Forms.Padding(3)
        Me.tpBankRate.UseVisualStyleBackColor = True
        Me.tpBankRate.Location = New System.Drawing.Point(4, 22)
        Me.tpBankRate.Size = New System.Drawing.Size(512, 304)
        Me.tpBankRate.Name = "tpBankRate"
        Me.tpBankRate.Text = "银行利率"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LabelSortHeight)
        Me.GroupBox2.Controls.Add(Me.txtCurrentLiveRate)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.txtInterestTaxRate)
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox2.Size = New System.Drawing.Size(496, 76)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Text = "活期"
        '
        'LabelSortHeight
        '
        Me.LabelSortHeight.AutoSize = True
        Me.LabelSortHeight.Location = New System.Drawing.Point(14, 24)
        Me.LabelSortHeight.Size = New System.Drawing.Size(100, 12)
        Me.LabelSortHeight.Name = "LabelSortHeight"
        Me.LabelSortHeight.Text = "活期年利率："
        '
        'txtCurrentLiveRate
        '
        Me.txtCurrentLiveRate.Location = New System.Drawing.Point(118, 20)
        Me.txtCurrentLiveRate.Size = New System.Drawing.Size(90, 21)
        Me.txtCurrentLiveRate.Name = "txtCurrentLiveRate"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(14, 50)
        Me.Label19.Size = New System.Drawing.Size(100, 12)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "利息税率："
        '
        'txtInterestTaxRate
        '
        Me.txtInterestTaxRate.Location = New System.Drawing.Point(118, 46)
        Me.txtInterestTaxRate.Size = New System.Drawing.Size(90, 21)
        Me.txtInterestTaxRate.Name = "txtInterestTaxRate"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.txtCurrRateThreeMon)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.txtCurrRateHalf)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.txtCurrRateOne)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.txtCurrRateTwo)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.txtCurrRateThree)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.txtCurrRateFive)
        Me.GroupBox3.Controls.Add(Me.Label36)
        Me.GroupBox3.Controls.Add(Me.txtCurrRateOne1)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.txtCurrRateThree1)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.txtCurrRateFive1)
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Location = New System.Drawing.Point(8, 88)
        Me.GroupBox3.Size = New System.Drawing.Size(496, 130)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Text = "定期年利率"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(14, 24)
        Me.Label27.Size = New System.Drawing.Size(70, 12)
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "三个月："
        '
        'txtCurrRateThreeMon
        '
        Me.txtCurrRateThreeMon.Location = New System.Drawing.Point(88, 20)
        Me.txtCurrRateThreeMon.Size = New System.Drawing.Size(70, 21)
        Me.txtCurrRateThreeMon.Name = "txtCurrRateThreeMon"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(170, 24)
        Me.Label29.Size = New System.Drawing.Size(70, 12)
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "半年："
        '
        'txtCurrRateHalf
        '
        Me.txtCurrRateHalf.Location = New System.Drawing.Point(244, 20)
        Me.txtCurrRateHalf.Size = New System.Drawing.Size(70, 21)
        Me.txtCurrRateHalf.Name = "txtCurrRateHalf"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(326, 24)
        Me.Label30.Size = New System.Drawing.Size(70, 12)
        Me.Label30.Name = "Label30"
        Me.Label30.Text = "一年："
        '
        'txtCurrRateOne
        '
        Me.txtCurrRateOne.Location = New System.Drawing.Point(400, 20)
        Me.txtCurrRateOne.Size = New System.Drawing.Size(70, 21)
        Me.txtCurrRateOne.Name = "txtCurrRateOne"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(14, 52)
        Me.Label33.Size = New System.Drawing.Size(70, 12)
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "二年："
        '
        'txtCurrRateTwo
        '
        Me.txtCurrRateTwo.Location = New System.Drawing.Point(88, 48)
        Me.txtCurrRateTwo.Size = New System.Drawing.Size(70, 21)
        Me.txtCurrRateTwo.Name = "txtCurrRateTwo"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(170, 52)
        Me.Label32.Size = New System.Drawing.Size(70, 12)
        Me.Label32.Name = "Label32"
        Me.Label32.Text = "三年："
        '
        'txtCurrRateThree
        '
        Me.txtCurrRateThree.Location = New System.Drawing.Point(244, 48)
        Me.txtCurrRateThree.Size = New System.Drawing.Size(70, 21)
        Me.txtCurrRateThree.Name = "txtCurrRateThree"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(326, 52)
        Me.Label31.Size = New System.Drawing.Size(70, 12)
        Me.Label31.Name = "Label31"
        Me.Label31.Text = "五年："
        '
        'txtCurrRateFive
        '
        Me.txtCurrRateFive.Location = New System.Drawing.Point(400, 48)
        Me.txtCurrRateFive.Size = New System.Drawing.Size(70, 21)
        Me.txtCurrRateFive.Name = "txtCurrRateFive"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(14, 92)
        Me.Label36.Size = New System.Drawing.Size(70, 12)
        Me.Label36.Name = "Label36"
        Me.Label36.Text = "零存一年："
        '
        'txtCurrRateOne1
        '
        Me.txtCurrRateOne1.Location = New System.Drawing.Point(88, 88)
        Me.txtCurrRateOne1.Size = New System.Drawing.Size(70, 21)
        Me.txtCurrRateOne1.Name = "txtCurrRateOne1"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(170, 92)
        Me.Label35.Size = New System.Drawing.Size(70, 12)
        Me.Label35.Name = "Label35"
        Me.Label35.Text = "零存三年："
        '
        'txtCurrRateThree1
        '
        Me.txtCurrRateThree1.Location = New System.Drawing.Point(244, 88)
        Me.txtCurrRateThree1.Size = New System.Drawing.Size(70, 21)
        Me.txtCurrRateThree1.Name = "txtCurrRateThree1"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(326, 92)
        Me.Label34.Size = New System.Drawing.Size(70, 12)
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "零存五年："
        '
        'txtCurrRateFive1
        '
        Me.txtCurrRateFive1.Location = New System.Drawing.Point(400, 88)
        Me.txtCurrRateFive1.Size = New System.Drawing.Size(70, 21)
        Me.txtCurrRateFive1.Name = "txtCurrRateFive1"
        '
        'tpOther
        '
        Me.tpOther.Controls.Add(Me.gbOtherSetting)
        Me.tpOther.Controls.Add(Me.gbType)
        Me.tpOther.Padding = New System.Windows.Forms.Padding(3)
        Me.tpOther.UseVisualStyleBackColor = True
        Me.tpOther.Location = New System.Drawing.Point(4, 22)
        Me.tpOther.Size = New System.Drawing.Size(512, 304)
        Me.tpOther.Name = "tpOther"
        Me.tpOther.Text = "其他"
        '
        'gbOtherSetting
        '
        Me.gbOtherSetting.Controls.Add(Me.Label25)
        Me.gbOtherSetting.Controls.Add(Me.txtGanZiCalc)
        Me.gbOtherSetting.TabStop = False
        Me.gbOtherSetting.Location = New System.Drawing.Point(8, 6)
        Me.gbOtherSetting.Size = New System.Drawing.Size(496, 56)
        Me.gbOtherSetting.Name = "gbOtherSetting"
        Me.gbOtherSetting.Text = "干支"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(14, 26)
        Me.Label25.Size = New System.Drawing.Size(100, 12)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "干支计算方式："
        '
        'txtGanZiCalc
        '
        Me.txtGanZiCalc.FormattingEnabled = True
        Me.txtGanZiCalc.Location = New System.Drawing.Point(118, 22)
        Me.txtGanZiCalc.Size = New System.Drawing.Size(200, 20)
        Me.txtGanZiCalc.Name = "txtGanZiCalc"
        '
        'gbType
        '
        Me.gbType.Controls.Add(Me.cbIntHourTimeSpeech)
        Me.gbType.Controls.Add(Me.cbHalfHourTimeSpeech)
        Me.gbType.Controls.Add(Me.cbTenMinuteTimeSpeech)
        Me.gbType.TabStop = False
        Me.gbType.Location = New System.Drawing.Point(8, 68)
        Me.gbType.Size = New System.Drawing.Size(496, 56)
        Me.gbType.Name = "gbType"
        Me.gbType.Text = "语音报时"
        '
        'cbIntHourTimeSpeech
        '
        Me.cbIntHourTimeSpeech.UseVisualStyleBackColor = True
        Me.cbIntHourTimeSpeech.Location = New System.Drawing.Point(14, 24)
        Me.cbIntHourTimeSpeech.Size = New System.Drawing.Size(120, 16)
        Me.cbIntHourTimeSpeech.Name = "cbIntHourTimeSpeech"
        Me.cbIntHourTimeSpeech.Text = "整点报时"
        '
        'cbHalfHourTimeSpeech
        '
        Me.cbHalfHourTimeSpeech.UseVisualStyleBackColor = True
        Me.cbHalfHourTimeSpeech.Location = New System.Drawing.Point(150, 24)
        Me.cbHalfHourTimeSpeech.Size = New System.Drawing.Size(120, 16)
        Me.cbHalfHourTimeSpeech.Name = "cbHalfHourTimeSpeech"
        Me.cbHalfHourTimeSpeech.Text = "半点报时"
        '
        'cbTenMinuteTimeSpeech
        '
        Me.cbTenMinuteTimeSpeech.UseVisualStyleBackColor = True
        Me.cbTenMinuteTimeSpeech.Location = New System.Drawing.Point(286, 24)
        Me.cbTenMinuteTimeSpeech.Size = New System.Drawing.Size(120, 16)
        Me.cbTenMinuteTimeSpeech.Name = "cbTenMinuteTimeSpeech"
        Me.cbTenMinuteTimeSpeech.Text = "每十分钟报时"
        '
        'CmdRecoveryDefaultData
        '
        Me.CmdRecoveryDefaultData.TabIndex = 3
        Me.CmdRecoveryDefaultData.UseVisualStyleBackColor = True
        Me.CmdRecoveryDefaultData.Location = New System.Drawing.Point(8, 346)
        Me.CmdRecoveryDefaultData.Size = New System.Drawing.Size(110, 24)
        Me.CmdRecoveryDefaultData.Name = "CmdRecoveryDefaultData"
        Me.CmdRecoveryDefaultData.Text = "恢复默认设置(&D)"
        '
        'CmdConfirm
        '
        Me.CmdConfirm.TabIndex = 1
        Me.CmdConfirm.UseVisualStyleBackColor = True
        Me.CmdConfirm.Location = New System.Drawing.Point(372, 346)
        Me.CmdConfirm.Size = New System.Drawing.Size(75, 24)
        Me.CmdConfirm.Name = "CmdConfirm"
        Me.CmdConfirm.Text = "确定(&O)"
        '
        'CmdCancel
        '
        Me.CmdCancel.TabIndex = 2
        Me.CmdCancel.UseVisualStyleBackColor = True
        Me.CmdCancel.Location = New System.Drawing.Point(453, 346)
        Me.CmdCancel.Size = New System.Drawing.Size(75, 24)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Text = "取消(&C)"
        '
        'ColorDialogSystemSetting
        '
        '
        'FolderBrowserDialogSystemSetting
        '
        '
        'OpenFileDialog1
        '
        '
        'Frm_System_Option
        '
        Me.AcceptButton = Me.CmdConfirm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdCancel
        Me.ClientSize = New System.Drawing.Size(536, 378)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "系统设置"
        Me.Controls.Add(Me.CmdCancel)
        Me.Controls.Add(Me.CmdConfirm)
        Me.Controls.Add(Me.CmdRecoveryDefaultData)
        Me.Controls.Add(Me.TabMain)
        Me.Name = "Frm_System_Option"
        Me.gbType.ResumeLayout(False)
        Me.gbType.PerformLayout()
        Me.gbOtherSetting.ResumeLayout(False)
        Me.gbOtherSetting.PerformLayout()
        Me.tpOther.ResumeLayout(False)
        Me.tpOther.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.tpBankRate.ResumeLayout(False)
        Me.tpBankRate.PerformLayout()
        Me.gbBackupSetting.ResumeLayout(False)
        Me.gbBackupSetting.PerformLayout()
        Me.TabPageSecurity.ResumeLayout(False)
        Me.TabPageSecurity.PerformLayout()
        Me.gbDataDisplayColor.ResumeLayout(False)
        Me.gbDataDisplayColor.PerformLayout()
        Me.gbDataDisplayWay.ResumeLayout(False)
        Me.gbDataDisplayWay.PerformLayout()
        Me.gbDisplaySetting.ResumeLayout(False)
        Me.gbDisplaySetting.PerformLayout()
        Me.TabPageDataDisplay.ResumeLayout(False)
        Me.TabPageDataDisplay.PerformLayout()
        Me.gbBgSound.ResumeLayout(False)
        Me.gbBgSound.PerformLayout()
        Me.gbBaseInfoSetting.ResumeLayout(False)
        Me.gbBaseInfoSetting.PerformLayout()
        Me.TabPageBaseInfo.ResumeLayout(False)
        Me.TabPageBaseInfo.PerformLayout()
        Me.TabMain.ResumeLayout(False)
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPayout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownWithdraw, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownDataAutoBackupPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudComputerLeisureTimeAllowed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CmdCancel As System.Windows.Forms.Button
    Friend WithEvents CmdRestoreDefault As System.Windows.Forms.Button
    Friend WithEvents TabPageSecurity As System.Windows.Forms.TabPage
    Friend WithEvents TabPageDataDisplay As System.Windows.Forms.TabPage
    Friend WithEvents TabPageBaseInfo As System.Windows.Forms.TabPage
    Friend WithEvents TabMain As System.Windows.Forms.TabControl
    Friend WithEvents gbBaseInfoSetting As System.Windows.Forms.GroupBox
    Friend WithEvents cbPlayBackgroundSoundOnStartup As System.Windows.Forms.CheckBox
    Friend WithEvents cbAutoRun As System.Windows.Forms.CheckBox
    Friend WithEvents gbDisplaySetting As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownPayout As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownWithdraw As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownIncome As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CmdConfirm As System.Windows.Forms.Button
    Friend WithEvents CmdRecoverSubject As System.Windows.Forms.Button
    Friend WithEvents gbBackupSetting As System.Windows.Forms.GroupBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents gbDataDisplayColor As System.Windows.Forms.GroupBox
    Friend WithEvents txtColor1 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents gbDataDisplayWay As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtDataDefaultDisplayWay As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CmdCustomColor1 As System.Windows.Forms.Button
    Friend WithEvents CmdCustomColor3 As System.Windows.Forms.Button
    Friend WithEvents txtColor3 As System.Windows.Forms.TextBox
    Friend WithEvents CmdCustomColor2 As System.Windows.Forms.Button
    Friend WithEvents txtColor2 As System.Windows.Forms.TextBox
    Friend WithEvents txtBackupPath As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownDataAutoBackupPeriod As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ColorDialogSystemSetting As System.Windows.Forms.ColorDialog
    Friend WithEvents FolderBrowserDialogSystemSetting As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents gbBgSound As System.Windows.Forms.GroupBox
    Friend WithEvents CmdBrowser1 As System.Windows.Forms.Button
    Friend WithEvents txtBgSoundPath As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents tpBankRate As System.Windows.Forms.TabPage
    Friend WithEvents CmdBrowser As System.Windows.Forms.Button
    Friend WithEvents ofdBackup As System.Windows.Forms.OpenFileDialog
    Friend WithEvents CmdBrowser2 As System.Windows.Forms.Button
    Friend WithEvents txtTipMusicPath As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents CmdListen2 As System.Windows.Forms.Button
    Friend WithEvents CmdListen1 As System.Windows.Forms.Button
    Friend WithEvents cbDisplayHomePageOnStartUp As System.Windows.Forms.CheckBox
    Friend WithEvents BackgroundSound As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents tpOther As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents gbOtherSetting As System.Windows.Forms.GroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtGanZiCalc As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cbApplicationMinimizeHideNotify As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtInterestTaxRate As System.Windows.Forms.TextBox
    Friend WithEvents cbRememberUserOnLastLogin As System.Windows.Forms.CheckBox
    Friend WithEvents LabelSortHeight As System.Windows.Forms.Label
    Friend WithEvents txtCurrentLiveRate As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtCurrRateOne As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtCurrRateHalf As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtCurrRateThreeMon As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtCurrRateFive1 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtCurrRateThree1 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtCurrRateOne1 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtCurrRateFive As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtCurrRateThree As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtCurrRateTwo As System.Windows.Forms.TextBox
    Friend WithEvents cbDisplaySuspendWindow As System.Windows.Forms.CheckBox
    Friend WithEvents gbType As System.Windows.Forms.GroupBox
    Friend WithEvents cbTenMinuteTimeSpeech As System.Windows.Forms.RadioButton
    Friend WithEvents cbHalfHourTimeSpeech As System.Windows.Forms.RadioButton
    Friend WithEvents cbIntHourTimeSpeech As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDefaultOpenWindow As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents nudComputerLeisureTimeAllowed As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbAutoBackupOnExitSystem As System.Windows.Forms.CheckBox
    Friend WithEvents lblAllTime As System.Windows.Forms.Label
    Friend WithEvents lblRatio As System.Windows.Forms.Label
    Friend WithEvents LabelBackupImage As System.Windows.Forms.Label
    Friend WithEvents cbDefaultBackupImage As System.Windows.Forms.ComboBox
    Friend WithEvents LabelBackupDataFile As System.Windows.Forms.Label
    Friend WithEvents cbDefaultBackupDataFile As System.Windows.Forms.ComboBox
    Friend WithEvents LabelDataPath As System.Windows.Forms.Label
    Friend WithEvents txt_Data_Path As System.Windows.Forms.TextBox
    Friend WithEvents LabelExcelPath As System.Windows.Forms.Label
    Friend WithEvents txt_SF_File_Path_1 As System.Windows.Forms.TextBox
End Class
