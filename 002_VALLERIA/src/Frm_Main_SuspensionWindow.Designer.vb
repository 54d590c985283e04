<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Main_SuspensionWindow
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

    Friend WithEvents cmLockScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmMainMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmCloseSuspend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmMouseChuanTou As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmHideSuspendInQuanP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmOtherTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmCalcOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmOSKOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmOpenExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmOpenWord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmOpenPPT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmNotepadOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmOperationInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmWindowsVersion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmTimeSpeech As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmWindowsControl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmAllWindowsMin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmOpenResources As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmShutScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmLock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmSuspend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmXiuMian As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmShutdown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmDisplayMain As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmLogOut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JALTAZO_Timer As System.Windows.Forms.Timer
    Friend WithEvents cmDisplayTopMost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmFormTransparentDegree As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmTransparent_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmTransparent_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmTransparent_3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmTransparent_4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmTransparent_5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmTransparent_6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmTransparent_7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmScreenAlbum As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmOpenScreenPhotoShow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmOpenScreenAllRose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmHideMoveOnScreenEdge As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmLogoff As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmRestartComputer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmEnforceShutdown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmYanShiShutdown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmRestartComputerForced As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator

    Friend WithEvents picMoveImg As System.Windows.Forms.PictureBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cmMainMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmDisplayMain = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmLogOut = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmTimeSpeech = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmOtherTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmCalcOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmOSKOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmNotepadOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmOpenExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmOpenWord = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmOpenPPT = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmOperationInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmWindowsVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmWindowsControl = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmAllWindowsMin = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmOpenResources = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmShutScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmLockScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmLogoff = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmSuspend = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmXiuMian = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmYanShiShutdown = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmRestartComputer = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmShutdown = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmRestartComputerForced = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmEnforceShutdown = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmScreenAlbum = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmOpenScreenPhotoShow = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmOpenScreenAllRose = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmOpenScreenPhotoBoard = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmDisplayTopMost = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmFormTransparentDegree = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmTransparent_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmTransparent_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmTransparent_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmTransparent_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmTransparent_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmTransparent_6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmTransparent_7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmHideMoveOnScreenEdge = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmHideSuspendInQuanP = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmMouseChuanTou = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmCloseSuspend = New System.Windows.Forms.ToolStripMenuItem()
        Me.JALTAZO_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.picMoveImg = New System.Windows.Forms.PictureBox()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.cmMainMenu.SuspendLayout()
        CType(Me.picMoveImg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmMainMenu
        '
        Me.cmMainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmDisplayMain, Me.cmLogOut, Me.ToolStripSeparator8, Me.cmTimeSpeech, Me.ToolStripSeparator1, Me.cmOtherTool, Me.cmWindowsControl, Me.ToolStripSeparator2, Me.cmScreenAlbum, Me.cmOpenScreenPhotoShow, Me.cmOpenScreenAllRose, Me.cmOpenScreenPhotoBoard, Me.ToolStripSeparator21, Me.cmDisplayTopMost, Me.cmFormTransparentDegree, Me.cmHideMoveOnScreenEdge, Me.cmHideSuspendInQuanP, Me.cmMouseChuanTou, Me.cmCloseSuspend})
        Me.cmMainMenu.Name = "cmMainMenu"
        Me.cmMainMenu.Size = New System.Drawing.Size(185, 400)
        '
        'cmDisplayMain
        '
        Me.cmDisplayMain.Name = "cmDisplayMain"
        Me.cmDisplayMain.Text = "显示主窗口"
        '
        'cmLogOut
        '
        Me.cmLogOut.Name = "cmLogOut"
        Me.cmLogOut.Text = "切换用户"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        'cmTimeSpeech
        '
        Me.cmTimeSpeech.Name = "cmTimeSpeech"
        Me.cmTimeSpeech.Text = "语音报时"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'cmOtherTool
        '
        Me.cmOtherTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmCalcOpen, Me.cmOSKOpen, Me.cmNotepadOpen, Me.ToolStripSeparator7, Me.cmOpenExcel, Me.cmOpenWord, Me.cmOpenPPT, Me.ToolStripSeparator9, Me.cmOperationInfo, Me.cmWindowsVersion})
        Me.cmOtherTool.Name = "cmOtherTool"
        Me.cmOtherTool.Text = "常用工具"
        '
        'cmCalcOpen
        '
        Me.cmCalcOpen.Name = "cmCalcOpen"
        Me.cmCalcOpen.Text = "计算器"
        '
        'cmOSKOpen
        '
        Me.cmOSKOpen.Name = "cmOSKOpen"
        Me.cmOSKOpen.Text = "屏幕键盘"
        '
        'cmNotepadOpen
        '
        Me.cmNotepadOpen.Name = "cmNotepadOpen"
        Me.cmNotepadOpen.Text = "记事本"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'cmOpenExcel
        '
        Me.cmOpenExcel.Name = "cmOpenExcel"
        Me.cmOpenExcel.Text = "Excel"
        '
        'cmOpenWord
        '
        Me.cmOpenWord.Name = "cmOpenWord"
        Me.cmOpenWord.Text = "Word"
        '
        'cmOpenPPT
        '
        Me.cmOpenPPT.Name = "cmOpenPPT"
        Me.cmOpenPPT.Text = "PowerPoint"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        '
        'cmOperationInfo
        '
        Me.cmOperationInfo.Name = "cmOperationInfo"
        Me.cmOperationInfo.Text = "系统信息"
        '
        'cmWindowsVersion
        '
        Me.cmWindowsVersion.Name = "cmWindowsVersion"
        Me.cmWindowsVersion.Text = "Windows版本"
        '
        'cmWindowsControl
        '
        Me.cmWindowsControl.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmAllWindowsMin, Me.cmOpenResources, Me.ToolStripSeparator12, Me.cmShutScreen, Me.cmLock, Me.cmLockScreen, Me.ToolStripSeparator10, Me.cmLogoff, Me.cmSuspend, Me.cmXiuMian, Me.ToolStripSeparator11, Me.cmYanShiShutdown, Me.cmRestartComputer, Me.cmShutdown, Me.ToolStripSeparator3, Me.cmRestartComputerForced, Me.cmEnforceShutdown})
        Me.cmWindowsControl.Name = "cmWindowsControl"
        Me.cmWindowsControl.Text = "电脑控制"
        '
        'cmAllWindowsMin
        '
        Me.cmAllWindowsMin.Name = "cmAllWindowsMin"
        Me.cmAllWindowsMin.Text = "显示桌面"
        '
        'cmOpenResources
        '
        Me.cmOpenResources.Name = "cmOpenResources"
        Me.cmOpenResources.Text = "资源管理器"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        '
        'cmShutScreen
        '
        Me.cmShutScreen.Name = "cmShutScreen"
        Me.cmShutScreen.Text = "关闭显示器"
        '
        'cmLock
        '
        Me.cmLock.Name = "cmLock"
        Me.cmLock.Text = "锁定电脑"
        '
        'cmLockScreen
        '
        Me.cmLockScreen.Name = "cmLockScreen"
        Me.cmLockScreen.Text = "锁定电脑并关闭显示器"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        '
        'cmLogoff
        '
        Me.cmLogoff.Name = "cmLogoff"
        Me.cmLogoff.Text = "注销"
        '
        'cmSuspend
        '
        Me.cmSuspend.Name = "cmSuspend"
        Me.cmSuspend.Text = "待机"
        '
        'cmXiuMian
        '
        Me.cmXiuMian.Name = "cmXiuMian"
        Me.cmXiuMian.Text = "休眠"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        '
        'cmYanShiShutdown
        '
        Me.cmYanShiShutdown.Name = "cmYanShiShutdown"
        Me.cmYanShiShutdown.Text = "延时关机"
        '
        'cmRestartComputer
        '
        Me.cmRestartComputer.Name = "cmRestartComputer"
        Me.cmRestartComputer.Text = "重新启动"
        '
        'cmShutdown
        '
        Me.cmShutdown.Name = "cmShutdown"
        Me.cmShutdown.Text = "关机"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'cmRestartComputerForced
        '
        Me.cmRestartComputerForced.Name = "cmRestartComputerForced"
        Me.cmRestartComputerForced.Text = "强制重新启动"
        '
        'cmEnforceShutdown
        '
        Me.cmEnforceShutdown.Name = "cmEnforceShutdown"
        Me.cmEnforceShutdown.Text = "强制关机"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'cmScreenAlbum
        '
        Me.cmScreenAlbum.Name = "cmScreenAlbum"
        Me.cmScreenAlbum.Text = "相册管理"
        '
        'cmOpenScreenPhotoShow
        '
        Me.cmOpenScreenPhotoShow.Name = "cmOpenScreenPhotoShow"
        Me.cmOpenScreenPhotoShow.Text = "全屏照片"
        '
        'cmOpenScreenAllRose
        '
        Me.cmOpenScreenAllRose.Name = "cmOpenScreenAllRose"
        Me.cmOpenScreenAllRose.Text = "玫瑰花"
        '
        'cmOpenScreenPhotoBoard
        '
        Me.cmOpenScreenPhotoBoard.Name = "cmOpenScreenPhotoBoard"
        Me.cmOpenScreenPhotoBoard.Text = "照片墙"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        '
        'cmDisplayTopMost
        '
        Me.cmDisplayTopMost.Name = "cmDisplayTopMost"
        Me.cmDisplayTopMost.Text = "悬浮窗置顶"
        '
        'cmFormTransparentDegree
        '
        Me.cmFormTransparentDegree.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmTransparent_1, Me.cmTransparent_2, Me.cmTransparent_3, Me.cmTransparent_4, Me.cmTransparent_5, Me.cmTransparent_6, Me.cmTransparent_7})
        Me.cmFormTransparentDegree.Name = "cmFormTransparentDegree"
        Me.cmFormTransparentDegree.Text = "透明度"
        '
        'cmTransparent_1
        '
        Me.cmTransparent_1.Name = "cmTransparent_1"
        Me.cmTransparent_1.Text = "不透明"
        '
        'cmTransparent_2
        '
        Me.cmTransparent_2.Name = "cmTransparent_2"
        Me.cmTransparent_2.Text = "90%"
        '
        'cmTransparent_3
        '
        Me.cmTransparent_3.Name = "cmTransparent_3"
        Me.cmTransparent_3.Text = "80%"
        '
        'cmTransparent_4
        '
        Me.cmTransparent_4.Name = "cmTransparent_4"
        Me.cmTransparent_4.Text = "70%"
        '
        'cmTransparent_5
        '
        Me.cmTransparent_5.Name = "cmTransparent_5"
        Me.cmTransparent_5.Text = "60%"
        '
        'cmTransparent_6
        '
        Me.cmTransparent_6.Name = "cmTransparent_6"
        Me.cmTransparent_6.Text = "50%"
        '
        'cmTransparent_7
        '
        Me.cmTransparent_7.Name = "cmTransparent_7"
        Me.cmTransparent_7.Text = "40%"
        '
        'cmHideMoveOnScreenEdge
        '
        Me.cmHideMoveOnScreenEdge.Name = "cmHideMoveOnScreenEdge"
        Me.cmHideMoveOnScreenEdge.Text = "靠边自动隐藏"
        '
        'cmHideSuspendInQuanP
        '
        Me.cmHideSuspendInQuanP.Name = "cmHideSuspendInQuanP"
        Me.cmHideSuspendInQuanP.Text = "全屏时隐藏悬浮窗"
        '
        'cmMouseChuanTou
        '
        Me.cmMouseChuanTou.Name = "cmMouseChuanTou"
        Me.cmMouseChuanTou.Text = "鼠标穿透"
        '
        'cmCloseSuspend
        '
        Me.cmCloseSuspend.Name = "cmCloseSuspend"
        Me.cmCloseSuspend.Text = "关闭悬浮窗信息"
        '
        'JALTAZO_Timer
        '
        Me.JALTAZO_Timer.Enabled = True
        Me.JALTAZO_Timer.Interval = 1000
        '
        'picMoveImg
        '
        Me.picMoveImg.Location = New System.Drawing.Point(0, 0)
        Me.picMoveImg.Name = "picMoveImg"
        Me.picMoveImg.Size = New System.Drawing.Size(30, 30)
        Me.picMoveImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMoveImg.TabIndex = 0
        Me.picMoveImg.TabStop = False
        '
        'lblTime
        '
        Me.lblTime.AutoSize = True
        Me.lblTime.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTime.ForeColor = System.Drawing.Color.Blue
        Me.lblTime.Location = New System.Drawing.Point(34, 7)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(80, 16)
        Me.lblTime.TabIndex = 1
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.ForeColor = System.Drawing.Color.Blue
        Me.lblInfo.Location = New System.Drawing.Point(120, 9)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(0, 12)
        Me.lblInfo.TabIndex = 2
        Me.lblInfo.Visible = False
        '
        'Frm_Main_SuspensionWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(200, 30)
        Me.ContextMenuStrip = Me.cmMainMenu
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.picMoveImg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Main_SuspensionWindow"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "悬浮窗"
        Me.TopMost = True
        Me.cmMainMenu.ResumeLayout(False)
        CType(Me.picMoveImg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    Public tmpArray As Object()
    Private m_Counter As Integer
    Private m_OpacityValue As Double
    Private m_InfoText As String
    Public IsCloseThisForm As Boolean
    Private m_IsMouseDown As Boolean
    Private m_IsMoving As Boolean
    Private m_IsHidden As Boolean
    Private Shared s_MoveImage As System.Drawing.Bitmap
    Private m_MouseX As Integer
    Private m_MouseY As Integer
End Class
