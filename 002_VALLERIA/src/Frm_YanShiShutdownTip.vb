' A confirmation form that counts down and then runs a power action chosen by strShutdownType
' through windowscontroller. On Load it closes the Frm_YanShiShutdown default instance if it is
' visible, shows the action and starts myTimer. Each tick shows the value of ShutAheadSecond on
' the confirm button and lowers it by one. Once the value is below zero, a tick runs
' formShutdownOption, and any later tick closes the form. The confirm button runs the action at
' once after a Yes/No prompt. Every close resets the public fields through initTimerAndTip.
Imports System.Threading

Public Class Frm_YanShiShutdownTip

    Public currSetShutdownTime As DateTime
    Public ShutAfterMinute As Integer
    Public ShutAheadSecond As Integer
    Public strShutdownType As String

    ''' <summary>
    ''' Counts timer-driven runs of the action; any value above zero makes the next tick close the
    ''' form.
    ''' </summary>
    Private executedCount As Integer


    Private Sub initTimerAndTip()

        Me.currSetShutdownTime = Now
        Me.ShutAfterMinute = 0
        ' -1 sends the first tick straight to the run branch, and the blank type then falls to
        ' Case Else and does nothing.
        Me.ShutAheadSecond = -1
        Me.strShutdownType = ""

    End Sub

    Private Sub formShutdownOption()
        Try
            Dim pc As New windowscontroller

            Me.btnConfirm.Text = ("立即執行關機")
            Me.btnConfirm.ForeColor = Color.Black

            Select Case Me.strShutdownType
                Case "關閉顯示器"
                    pc.MonitorOff(Me)
                    Exit Select
                Case "锁定"
                    pc.computerLock()
                    Exit Select
                Case "關閉顯示屏"
                    pc.computerLock()
                    ' Blocks the UI thread for two seconds between locking and switching the
                    ' monitor off.
                    Thread.Sleep(2000)
                    pc.MonitorOff(Me)
                    Exit Select
                Case "注销"
                    pc.LogOff()
                    Exit Select
                Case "待机"
                    pc.Suspend()
                    Exit Select
                Case "休眠"
                    pc.Hibernate()
                    Exit Select
                Case "重启"
                    pc.Reboot()
                    Exit Select
                Case "关机"
                    pc.ShutDown()
                    Exit Select
                Case "重啟"
                    pc.RebootForced()
                    Exit Select
                Case "關機"
                    pc.ShutDownForced()
                    Exit Select
                Case Else
                    Exit Select
            End Select
            ' Closing here also raises FormClosed, which calls initTimerAndTip a second time.
            Me.initTimerAndTip()
            Me.Close()
        Catch ex As Exception
            MsgBox("暫停自助軟件並執行下一操作發生錯誤提示：" + ex.Message, MsgBoxStyle.Exclamation, "錯誤提示")
        End Try
    End Sub

    Private Sub Frm_YanShiShutdownTip_Load(d As Object, e As System.EventArgs) Handles Me.Load
        Try

            ' Reading the default instance creates it if none exists yet.
            Dim frmtmpYanshi As Frm_YanShiShutdown = Frm_YanShiShutdown
            If frmtmpYanshi.Visible Then
                frmtmpYanshi.Close()
            End If
            frmtmpYanshi = Nothing

            Me.lblTip_1.Text = "暫停自助軟件並執行下一操作 >> " + strShutdownType
            Me.btnConfirm.Text = "立即執行關機"
            Me.btnConfirm.ForeColor = Color.Black
            Me.executedCount = 0
            Me.myTimer.Start()

        Catch ex As Exception
            MsgBox("暫停自助軟件並執行下一操作發生錯誤提示：" + ex.Message, MsgBoxStyle.Exclamation, "錯誤提示")

        End Try


    End Sub


    Private Sub btnClose_Click(d As Object, e As System.EventArgs) Handles btnClose.Click

        Try
            Me.Close()

        Catch ex As Exception
            MsgBox("取消操作發生錯誤：" + ex.Message, MsgBoxStyle.Exclamation, "錯誤提示")

        End Try


    End Sub

    Private Sub Frm_YanShiShutdownTip_FormClosed(d As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try

            Me.initTimerAndTip()
        Catch ex As Exception
            MsgBox("取消操作初始化變量或控件發生錯誤：" + ex.Message, MsgBoxStyle.Exclamation, "錯誤提示")

        End Try

    End Sub

    Private Sub btn_ShutDown_Click(d As Object, e As System.EventArgs) Handles btnConfirm.Click
        Try
            Dim strOption As String = "確定要" + Me.strShutdownType + "嗎？"

            If MsgBox(strOption, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "再次确认") = MsgBoxResult.No Then
                Exit Sub
            End If


            formShutdownOption()


        Catch ex As Exception
            MsgBox("" + ex.Message, MsgBoxStyle.Exclamation, "错誤提示")

        End Try


    End Sub

    Private Sub myTimer_Tick(ByVal d As Object, ByVal e As System.EventArgs) Handles myTimer.Tick

        Try
            ' This catches a tick that arrives while the form is still open after the action has
            ' run.
            Dim canInterval As Boolean = (Me.executedCount > 0)

            If canInterval Then
                Me.Close()
            ElseIf Me.ShutAheadSecond < 0 Then
                Me.executedCount += 1
                ' The count goes up before the call, so an error shown inside formShutdownOption
                ' leads to a close on the next tick, not a retry.
                Me.formShutdownOption()
            Else
                ' Example: starting from 3, the button shows 3, 2, 1, 0 in red, the value drops to
                ' -1, and the fifth tick runs the action.
                If Me.ShutAheadSecond < 10 Then
                    Me.btnConfirm.ForeColor = Color.Red
                End If

                Me.btnConfirm.Text = "距关机执行还有 " + CStr(Me.ShutAheadSecond) + " 秒，现在执行关机"

                Me.ShutAheadSecond -= 1
            End If

        Catch ex As Exception
            MsgBox("" + ex.Message, MsgBoxStyle.Exclamation, "错误提示")

        End Try
    End Sub
End Class
