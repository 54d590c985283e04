' Names that the Frm_Main_SuspensionWindow pieces use and no piece defines: each hands on to the
' declared menu item or control, or to the routine of the program that does the job.
Partial Public Class Frm_Main_SuspensionWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts as True before any toggle; Set_Suspension_TopMost flips it together with the menu
    ''' check and Me.TopMost, then saves it as "悬浮窗置顶|True|" or "悬浮窗置顶|False|".
    ''' </summary>
    Private gbl_boolean_Suspension_TopMost As Boolean = True
    ''' <summary>
    ''' Starts fully opaque; Init_Suspension_Window overwrites it from the chosen caption (e.g.
    ''' "80%" gives 0.8), and Load_Suspension_Transparency turns it back into a caption, with 1
    ''' matching "不透明".
    ''' </summary>
    Private gbl_double_Suspension_transparency As Double = 1

#Region "菜单的其他名称"
    Public ReadOnly Property mnuSuspendWindow As ToolStripMenuItem
        Get
            Return cmHideSuspendInQuanP
        End Get
    End Property

    Public ReadOnly Property mnuChuanTou As ToolStripMenuItem
        Get
            Return cmMouseChuanTou
        End Get
    End Property

    Private ReadOnly Property Menu_Suspension_TopMost As ToolStripMenuItem
        Get
            Return cmDisplayTopMost
        End Get
    End Property

    ''' <summary>
    ''' The first transparency item also gets the check in Load_Suspension_Transparency when no
    ''' caption matches the stored opacity.
    ''' </summary>
    Private ReadOnly Property ToolStripMenuItem20 As ToolStripMenuItem
        Get
            Return cmTransparent_1
        End Get
    End Property

    Private ReadOnly Property ToolStripMenuItem21 As ToolStripMenuItem
        Get
            Return cmTransparent_2
        End Get
    End Property

    Private ReadOnly Property ToolStripMenuItem22 As ToolStripMenuItem
        Get
            Return cmTransparent_3
        End Get
    End Property

    Private ReadOnly Property ToolStripMenuItem23 As ToolStripMenuItem
        Get
            Return cmTransparent_4
        End Get
    End Property

    Private ReadOnly Property ToolStripMenuItem24 As ToolStripMenuItem
        Get
            Return cmTransparent_5
        End Get
    End Property

    Private ReadOnly Property ToolStripMenuItem25 As ToolStripMenuItem
        Get
            Return cmTransparent_6
        End Get
    End Property

    Private ReadOnly Property ToolStripMenuItem26 As ToolStripMenuItem
        Get
            Return cmTransparent_7
        End Get
    End Property
#End Region

#Region "设置的存取"
    ' 悬浮窗的设置 (置顶、透明度、位置、自动隐藏) 存于系统信息表
    Private ReadOnly Property loc_mdb As clsDatabaseLink
        Get
            Return SharedState.GlobalDefinitions.DatabaseLink
        End Get
    End Property

    ''' <summary>
    ''' Returns the same link as loc_mdb; the auto-hide setting goes through this name to the
    ''' "M_Sys_Info" table, while top-most, transparency and position go through loc_mdb to "用户信息".
    ''' </summary>
    Private ReadOnly Property g_oData As clsDatabaseLink
        Get
            Return SharedState.GlobalDefinitions.DatabaseLink
        End Get
    End Property

    Private Function CheckPoint(ByVal Value As Object) As Boolean
        ' True means the stored position text is empty, and Start_Point then keeps its default
        ' bottom-right position without splitting the text.
        Return IsEmptyValue(Value)
    End Function

    Private Function FromatDateStr(ByVal Value As Object, ByVal FormatText As String) As String
        Return FormatDate(Value, FormatText)
    End Function
#End Region

#Region "窗体的布置"
    Private Sub ResetState()
        ' Clearing bIsMoving lets IsMousePositionOnForm open the info window again as soon as the
        ' mouse is on the form.
        m_IsMouseDown = False
        m_IsMoving = False
        m_IsHidden = False
        bIsMoving = False
    End Sub

    Private Sub ArrangeControl(ByVal ctrl As Control)
        ' Integer division centres the control vertically, e.g. a client height of 40 and a
        ' control height of 15 give Top 12.
        ctrl.Left = picMoveImg.Right
        ctrl.Top = (Me.ClientSize.Height - ctrl.Height) \ 2
    End Sub

    Private Sub UpdateTimeText()
        ' "HH" is the 24-hour clock, e.g. 14:05:09; the timer calls this on each tick, so the text
        ' follows the clock at the timer's interval.
        lblTime.Text = Format(Now, "HH:mm:ss")
    End Sub

    Private Sub MoveToBottomRight(ByVal ctrl As Control)
        ' Puts the control flush with the bottom-right of the client area, e.g. a 200x60 client
        ' and a 50x20 control give Left 150 and Top 40.
        ctrl.Left = Me.ClientSize.Width - ctrl.Width
        ctrl.Top = Me.ClientSize.Height - ctrl.Height
    End Sub

    Private Sub MoveSuspensionWIndows(ByVal frm As Form, ByVal X As Integer, ByVal Y As Integer)
        AppModules.AppFunctions.SetFormLocation(frm, X, Y)
    End Sub

    Private Sub SaveWindowLocation(ByVal frm As Form, ByVal X As Integer, ByVal Y As Integer)
        ' Save_Point reads the position from Me.Location itself and stores it as "悬浮窗启动方向|X,Y|".
        Save_Point()
    End Sub

    Private Sub HideDispInfo()
        ' Close_Suspension_Window closes the info window only if it is visible, so calling this on
        ' every tick has no effect when it is already hidden.
        Close_Suspension_Window()
    End Sub

    Private Function GetAddScheduleForm() As Form
        ' Reading the default instance creates the form when none exists, and a new instance
        ' reports Visible as False.
        Return My.Forms.Frm_Affairs_Remind_Add
    End Function

    Private Sub Delay(ByVal MilliSeconds As Integer)
        Dim t As Integer = Environment.TickCount
        ' Waits until more than MilliSeconds have passed since the start tick, e.g. 1000 ms in
        ' IsMousePositionOnForm.
        Do While Environment.TickCount - t <= MilliSeconds
            ' DoEvents keeps the window painting during the wait, and timer ticks are handled here
            ' too, so IsMousePositionOnForm can run again before Delay returns.
            Application.DoEvents()
        Loop
    End Sub

    Private Sub ReloadADO()
        SystemRoutines.AppRoutines.RefreshCurrentDateInfo()
        ' Runs after the date info is refreshed, so the texts describe today.
        m_Main.DateText = Format(Today, "yyyy-MM-dd")
        ' "dddd" gives the full weekday name in the current culture.
        m_Main.WeekText = Format(Today, "dddd")
    End Sub

    ' 常用工具 (计算器、屏幕键盘、Office…): 程序里没有启动它们的代码
    Private Sub SystemTool1()
    End Sub

    Private Sub SystemTool2()
    End Sub

    Private Sub SystemTool3()
    End Sub

    Private Sub SystemTool4()
    End Sub

    Private Sub SystemTool5()
    End Sub

    Private Sub SystemTool6()
    End Sub

    Private Sub SystemTool7()
    End Sub

    Private Sub SystemTool8()
    End Sub
#End Region

#Region "菜单与定时器"
    Private Sub cmTransparent_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmTransparent_1.Click, cmTransparent_2.Click, cmTransparent_3.Click, cmTransparent_4.Click, cmTransparent_5.Click, cmTransparent_6.Click, cmTransparent_7.Click
        ' The clicked item arrives as sender, so its caption decides the new opacity.
        Init_Suspension_Window(sender)
    End Sub

    Private Sub Frm_Main_SuspensionWindow_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Sets bAutoHide and its menu check from the stored setting when the form loads.
        LoadAutoHideSetting(cmHideMoveOnScreenEdge)
    End Sub

    Private Sub cmHideMoveOnScreenEdge_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmHideMoveOnScreenEdge.Click
        ' The flag and the menu check are changed before saving, because SaveAutoHideSetting
        ' writes the current bAutoHide as "True" or "False".
        bAutoHide = Not bAutoHide
        cmHideMoveOnScreenEdge.Checked = bAutoHide
        SaveAutoHideSetting(cmHideMoveOnScreenEdge)
    End Sub

    Private Sub JALTAZO_Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles JALTAZO_Timer.Tick
        ' Each tick refreshes the clock and then runs the mouse check, which can slide the window
        ' in or out and show or close the info window.
        UpdateTimeText()
        IsMousePositionOnForm()
    End Sub

    ' 与主窗体托盘菜单相同的命令
    Private Sub cmDisplayMain_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmDisplayMain.Click
        ' Making the main form visible first lets Activate bring it to the front.
        Frm_Main.Visible = True
        Frm_Main.Activate()
    End Sub

    Private Sub cmHideSuspendInQuanP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmHideSuspendInQuanP.Click
        Frm_Main.setHideSuspendSelected(True)
    End Sub

    Private Sub cmMouseChuanTou_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmMouseChuanTou.Click
        Frm_Main.chuanTouFunc(False)
    End Sub

    Private Sub cmScreenAlbum_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmScreenAlbum.Click
        Frm_Main.openScreenAlbum()
    End Sub

    Private Sub cmOpenScreenPhotoShow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmOpenScreenPhotoShow.Click
        Frm_Main.openScreenPhoto()
    End Sub

    Private Sub cmOpenScreenAllRose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmOpenScreenAllRose.Click
        Frm_Main.OpenScreenAllRose()
    End Sub

    Private Sub cmOpenScreenPhotoBoard_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmOpenScreenPhotoBoard.Click
        Frm_Main.openScreenPhotoBoard()
    End Sub

    Private Sub cmRestartComputerForced_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmRestartComputerForced.Click
        Frm_Main.RestartComputerForcedComputer()
    End Sub

    Private Sub cmEnforceShutdown_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmEnforceShutdown.Click
        Frm_Main.ShutdownEnforcedComputer()
    End Sub
#End Region

End Class

' 悬浮窗轮流显示的日期、节日与信息
Friend NotInheritable Class m_Main
    ''' <summary>
    ''' ReloadADO fills DateText and WeekText.
    ''' </summary>
    Friend Shared DateText As String = ""
    Friend Shared WeekText As String = ""
    Friend Shared LunarText As String = ""
    Friend Shared TermText As String = ""
    Friend Shared FestivalText As String = ""
    Friend Shared ExtraText As String = ""
    ''' <summary>
    ''' A bound of 10 gives 11 slots, indexes 0 to 10.
    ''' </summary>
    Friend Shared InfoList(10) As Object
    ''' <summary>
    ''' An upper bound of -1 gives zero rows of 8 columns, an empty table until it is replaced.
    ''' </summary>
    Friend Shared HolidayData(-1, 7) As Object

    Friend Shared ReadOnly Property HolidayCalc As clsHoliday
        Get
            Return SharedState.GlobalDefinitions.Holiday
        End Get
    End Property
End Class

Friend NotInheritable Class m_Common
    Friend Shared Function IsEmptyValue(ByVal Value As Object) As Boolean
        Return Public_Main.IsEmptyValue(Value)
    End Function

    Friend Shared Function RoundValue(ByVal Value As Object, ByVal Digits As Integer) As Double
        Return Public_Main.RoundValue(Value, Digits)
    End Function
End Class

Friend NotInheritable Class GarnoToAndClassCode
    Friend NotInheritable Class StrConst
        Friend Const ExceptionMsg As String = ""
        Friend Const ExceptionInfo_ClassName As String = ""
        Friend Const IniSDTimeOnLine As String = ""
        Friend Const myselecttimeSql As String = ""
        ''' <summary>
        ''' The same "yyyy-MM-dd" pattern that ReloadADO uses for DateText.
        ''' </summary>
        Friend Const DateFormatStr As String = "yyyy-MM-dd"
    End Class
End Class

Friend NotInheritable Class FormFunctions
    Friend Shared Sub ReleaseForm(ByVal frm As Form)
        ' A disposed form cannot be shown again, so callers need a new instance afterwards.
        frm.Dispose()
    End Sub
End Class

Friend NotInheritable Class StringFunctions
    Friend Shared Function IsNullOrEmptyString(ByVal Value As Object) As Boolean
        ' Uses the same IsEmptyValue test as CheckPoint.
        Return IsEmptyValue(Value)
    End Function
End Class
