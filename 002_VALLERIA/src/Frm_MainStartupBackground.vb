' Startup splash form: on load it queues OpenMainFrm on a thread-pool worker and starts a timer
' that shows the shared StartupProgress value in txtStatus. When that value reaches 100 the timer
' unlocks and closes the form, after which SetFormRegionEllipse and AfterStartupClosed run. Every
' other close request is cancelled.
Imports System.Threading

Public Class Frm_MainStartupBackground

    ''' <summary>
    ''' Set only by the timer at 100; while False, FormClosing cancels any close, and it is reset
    ''' after letting one close through.
    ''' </summary>
    Private FrmClose As Boolean

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Not (FrmClose) Then
            e.Cancel = True
        Else
            FrmClose = False
        End If
    End Sub

    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Call SetFormRegionEllipse(Me)
        Call AfterStartupClosed()
    End Sub

    Private Sub ApplyFormStyle(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call SetFormStyle(Me)
    End Sub

    Private Sub Frm_StartUp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Running OpenMainFrm on a pool thread keeps the UI thread free to process timer ticks
            ' and repaint the status text.
            ThreadPool.QueueUserWorkItem(AddressOf OpenMainFrm)
        Catch ex As Exception
            MsgBox("单开主窗体期间，发生了一个异常：" & ex.Message, vbExclamation, "")
        End Try
    End Sub

    Private Sub picQianJing_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picQianJing.MouseDown, txtStatus.MouseDown
        SetMouse(e.X, e.Y)
    End Sub

    Private Sub picQianJing_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picQianJing.MouseMove, txtStatus.MouseMove
        ShowMessageCursor(Me, e.Button, e.X, e.Y, True, False)
    End Sub

    Private Sub StartStatusTimer(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.txtStatus.Text = ""
            Me.txtStatus.Refresh()
            ' Resetting to 1 keeps a leftover value of 100 from closing the form on the first
            ' tick.
            StartupProgress = 1
            myTimer.Start()
        Catch ex As Exception
            MsgBox("主窗体单开时，发生了一个异常：" & ex.Message, vbExclamation, "")
        End Try
    End Sub

    Private Sub myTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles myTimer.Tick
        Try
            Me.txtStatus.Text = "" & CStr(StartupProgress) & ""
            Me.txtStatus.Update()
            ' Only exactly 100 closes the form; any other value just refreshes the display.
            If StartupProgress = 100 Then
                ' Must be set before Close so FormClosing does not cancel this close.
                FrmClose = True
                Me.Close()
            Else
                Application.DoEvents()
            End If
        Catch ex As Exception
            MsgBox("" & ex.Message, vbExclamation, "")
        End Try
    End Sub

End Class
