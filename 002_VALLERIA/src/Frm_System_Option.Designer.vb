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
End Class
