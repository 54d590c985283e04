' Handles the floating window's context menu and screen placement: closing the companion info
' form, toggling always-on-top, picking an opacity from seven menu items, and restoring or saving
' the window position. Each setting is kept in a global (gbl_boolean_Suspension_TopMost,
' gbl_double_Suspension_transparency) and written through loc_mdb as a "name|value|" string. On
' startup, Load first syncs the opacity menu from the global, then Shown moves the window to the
' stored or default position. Save_Point writes positions in the "x,y" form that Start_Point
' parses.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Frm_Main_SuspensionWindow
    Inherits Form

#Region "悬浮窗"

    ''' <summary>
    ''' 关闭悬浮窗
    ''' </summary>
    Private Sub Close_Suspension_Window() Handles cmCloseSuspend.Click
        Dim DispInfo As Frm_Main_SuspensionWindow_DispInfo
        ' Reading My.Forms returns the default instance, creating one if none exists yet, so the
        ' Visible check keeps a form that was never shown from being closed.
        DispInfo = My.Forms.Frm_Main_SuspensionWindow_DispInfo

        If DispInfo.Visible = True Then
            DispInfo.Close()
        End If
        DispInfo = Nothing

    End Sub

    ''' <summary>
    ''' 悬浮窗置顶
    ''' </summary>
    Private Sub Set_Suspension_TopMost() Handles cmDisplayTopMost.Click
        Try
            Dim paramValue As String
            Dim paramName As String
            Dim TopMostMenuItem As ToolStripMenuItem

            TopMostMenuItem = Me.Menu_Suspension_TopMost

            ' The menu item's check state is the source of truth for the toggle: the form property
            ' and the global are set to match whichever state it flips to.
            If TopMostMenuItem.CheckState = CheckState.Checked Then
                TopMostMenuItem.CheckState = CheckState.Unchecked
                Me.TopMost = False
                gbl_boolean_Suspension_TopMost = False
            Else
                TopMostMenuItem.CheckState = CheckState.Checked
                Me.TopMost = True
                gbl_boolean_Suspension_TopMost = True
            End If

            TopMostMenuItem = Nothing

            '保存到数据库
            paramName = "悬浮窗置顶"
            ' The stored value has the form "悬浮窗置顶|True|", with the setting name, the value and a
            ' trailing separator.
            paramValue = paramName & "|"
            paramValue = paramValue & CStr(gbl_boolean_Suspension_TopMost) & "|"
            loc_mdb.Save_Data("用户信息", "用户名", "用户名", paramValue, paramName, "悬浮窗启动方向", "默认", False)

        Catch ex As Exception
            MsgBox("设置悬浮窗置顶失败:" & ex.Message, MsgBoxStyle.Exclamation, "错误")
        End Try

    End Sub

    ''' <summary>
    ''' 透明度设置
    ''' </summary>
    ''' <param name="start_TopMenuItem">选中的透明度菜单</param>
    Private Sub Init_Suspension_Window(ByVal start_TopMenuItem As ToolStripMenuItem)
        Try

            Dim paramValue As String
            Dim paramName As String
            Dim Check As String
            Dim Transparency As Double

            ' Clearing all seven opacity items before checking the chosen one keeps exactly one
            ' item checked, like a radio group.
            Me.ToolStripMenuItem20.CheckState = CheckState.Unchecked
            Me.ToolStripMenuItem21.CheckState = CheckState.Unchecked
            Me.ToolStripMenuItem22.CheckState = CheckState.Unchecked
            Me.ToolStripMenuItem23.CheckState = CheckState.Unchecked
            Me.ToolStripMenuItem24.CheckState = CheckState.Unchecked
            Me.ToolStripMenuItem25.CheckState = CheckState.Unchecked
            Me.ToolStripMenuItem26.CheckState = CheckState.Unchecked
            start_TopMenuItem.CheckState = CheckState.Checked

            Check = start_TopMenuItem.Text

            ' Percent items are parsed by dropping the last character, which assumes "%" is at the
            ' end. For example "80%" becomes 80 / 100 = 0.8. Any text without "%" means fully
            ' opaque (1).
            If InStr(Check, "%") > 0 Then
                Transparency = CDbl(Mid(Check, 1, Len(Check) - 1)) / 100
            Else
                Transparency = 1
            End If

            gbl_double_Suspension_transparency = Transparency

            '透明度
            Me.Opacity = gbl_double_Suspension_transparency

            '保存到数据库
            paramName = "悬浮窗透明度参数"
            paramValue = paramName & "|"
            paramValue = paramValue & CStr(gbl_double_Suspension_transparency) & "|"
            ' The value is saved in the same "name|value|" layout as the topmost flag, for example
            ' "悬浮窗透明度参数|0.8|".
            loc_mdb.Save_Data("用户信息", "用户名", "用户名", paramValue, paramName, "悬浮窗启动方向", "默认", False)

        Catch ex As Exception
            MsgBox("加载悬浮窗信息失败:" & ex.Message, MsgBoxStyle.Exclamation, "错误")
        End Try
    End Sub

    ''' <summary>
    ''' 加载透明度菜单
    ''' </summary>
    Private Sub Load_Suspension_Transparency() Handles MyBase.Load
        Try

            Dim Check As String

            Me.ToolStripMenuItem20.CheckState = CheckState.Unchecked
            Me.ToolStripMenuItem21.CheckState = CheckState.Unchecked
            Me.ToolStripMenuItem22.CheckState = CheckState.Unchecked
            Me.ToolStripMenuItem23.CheckState = CheckState.Unchecked
            Me.ToolStripMenuItem24.CheckState = CheckState.Unchecked
            Me.ToolStripMenuItem25.CheckState = CheckState.Unchecked
            Me.ToolStripMenuItem26.CheckState = CheckState.Unchecked

            ' Does the reverse of Init_Suspension_Window, turning the stored fraction back into
            ' menu text. For example 0.8 becomes "80%". Exactly 1 is mapped to "不透明" so it matches
            ' the opaque item's text instead of "100%".
            Check = CStr(Math.Round(gbl_double_Suspension_transparency * 100)) & "%"

            If gbl_double_Suspension_transparency = 1 Then
                Check = "不透明"
            End If

            Select Case Check
                Case Me.ToolStripMenuItem20.Text
                    Me.ToolStripMenuItem20.CheckState = CheckState.Checked

                Case Me.ToolStripMenuItem21.Text
                    Me.ToolStripMenuItem21.CheckState = CheckState.Checked

                Case Me.ToolStripMenuItem22.Text
                    Me.ToolStripMenuItem22.CheckState = CheckState.Checked

                Case Me.ToolStripMenuItem23.Text
                    Me.ToolStripMenuItem23.CheckState = CheckState.Checked

                Case Me.ToolStripMenuItem24.Text
                    Me.ToolStripMenuItem24.CheckState = CheckState.Checked

                Case Me.ToolStripMenuItem25.Text
                    Me.ToolStripMenuItem25.CheckState = CheckState.Checked

                Case Me.ToolStripMenuItem26.Text
                    Me.ToolStripMenuItem26.CheckState = CheckState.Checked

                ' If the computed text matches no item, ToolStripMenuItem20 is checked, but
                ' Opacity is still set from the global below, so the check mark and the real
                ' opacity can differ.
                Case Else
                    Me.ToolStripMenuItem20.CheckState = CheckState.Checked
            End Select

            '透明度
            Me.Opacity = gbl_double_Suspension_transparency

        Catch ex As Exception
            MsgBox("加载悬浮窗信息失败:" & ex.Message, MsgBoxStyle.Exclamation, "错误")
        End Try
    End Sub

    ''' <summary>
    ''' 初始位置
    ''' </summary>
    Private Sub Start_Point() Handles MyBase.Shown
        Try
            Dim WorkingArea As Rectangle = My.Computer.Screen.WorkingArea
            Dim Default_X As Integer
            Dim Default_Y As Integer
            Dim Max_X As Integer
            Dim Max_Y As Integer
            Dim Rectangle_X As Integer
            Dim Rectangle_Y As Integer
            Dim StartPosition As String
            Dim Reid_StartWindows As String
            Dim param() As String
            Dim lblContent_pos() As String
            Dim isbool As Boolean

            ' The default spot is near the bottom-right corner. With a 1920x1040 working area and
            ' a 200x100 form, it is (1670, 900); the bounds are Max_X = 1910 and Max_Y = 940.
            Default_X = WorkingArea.Width - Me.Width - 50
            WorkingArea = My.Computer.Screen.WorkingArea
            Default_Y = WorkingArea.Height - Me.Height - 40
            WorkingArea = My.Computer.Screen.WorkingArea
            Max_X = WorkingArea.Width - 10
            WorkingArea = My.Computer.Screen.WorkingArea
            Max_Y = WorkingArea.Height - Me.Height

            Rectangle_X = Default_X
            Rectangle_Y = Default_Y

            StartPosition = "默认"
            ' This reads the record written by Save_Point. The position is used only when
            ' CheckPoint returns False; otherwise the default position stays.
            Reid_StartWindows = loc_mdb.GetInfo("用户信息", "用户名", "悬浮窗启动方向", StartPosition)

            isbool = CheckPoint(Reid_StartWindows)

            If Not isbool Then

                ' A record like "悬浮窗启动方向|1200,700|" gives param(1) = "1200,700". If a "|" or ","
                ' is missing, the index raises an exception, which goes to the Catch, and the
                ' window is not moved.
                param = Split(Reid_StartWindows, "|")
                lblContent_pos = Split(param(1), ",")

                '检查 解析出来的结果 是数字或者不为空  否则 使用默认的方式
                isbool = Not IsNumeric(lblContent_pos(0)) Or Not IsNumeric(lblContent_pos(1))

                If Not isbool Then

                    Rectangle_X = CInt(lblContent_pos(0))
                    Rectangle_Y = CInt(lblContent_pos(1))

                    '解析-检查坐标是否在范围内
                    isbool = Rectangle_X > Max_X
                    If isbool Then
                        Rectangle_X = Max_X
                    End If

                    isbool = Rectangle_Y > Max_Y
                    If isbool Then
                        Rectangle_Y = Max_Y
                    End If

                End If

            End If

            MoveSuspensionWIndows(Me, Rectangle_X, Rectangle_Y)

        Catch ex As Exception
            MsgBox("自动移动坐标时,发生错误:" & ex.Message, MsgBoxStyle.Exclamation, "错误")
        End Try
    End Sub

    ''' <summary>
    ''' 保存悬浮窗坐标
    ''' </summary>
    Private Sub Save_Point()
        Try

            Dim p As Point
            p = Me.Location
            Dim Reid_StartWindows As String
            Dim Rectangle_X As Integer
            Dim Rectangle_Y As Integer
            Dim Point_Text As String
            Dim paramName As String

            Rectangle_X = p.X
            Rectangle_Y = p.Y
            ' Writes the current Location as "x,y" inside "悬浮窗启动方向|x,y|", the exact layout
            ' Start_Point splits on "|" and ",".
            Point_Text = Rectangle_X & "," & Rectangle_Y

            paramName = "悬浮窗启动方向"
            Reid_StartWindows = paramName & "|"
            Reid_StartWindows = Reid_StartWindows & Point_Text & "|"
            loc_mdb.Save_Data("用户信息", "用户名", "用户名", Reid_StartWindows, paramName, "悬浮窗启动方向", "默认", False)
        Catch ex As Exception
            MsgBox("保存悬浮窗坐标时,发生错误:" & ex.Message, MsgBoxStyle.Exclamation, "错误")
        End Try

    End Sub

#End Region

End Class
