Partial Public Class Frm_ScreenRoseFlowerNumSelected

    ' The names this window uses for the log and for showing the roses.

    Private Class RegisterHelper
        Public Shared ReadOnly Property ModuleUseLog As clsSystemLogRecord
            Get
                Return SystemLogRecord
            End Get
        End Property
    End Class

    ''' <summary>
    ''' 满屏玫瑰花: 按所选数量在屏幕上随机位置各显示一个小窗体 (名为 Frm_ScreenAllRose1、2…，
    ''' 主窗体按这个名字关闭它们)。玫瑰花的图片不在源程序中，窗体只是占位的红色方块。
    ''' </summary>
    Private Class ScreenRoseHelper
        ''' <summary>
        ''' Both values must be set through SetScreenRoseParam before ShowScreenAllRoseForm, which
        ''' reads them.
        ''' </summary>
        Private Shared RoseNumCnt As Integer
        Private Shared RoseTopMost As Boolean

        Public Shared Sub SetScreenRoseParam(ByVal intRoseNumCnt As Integer, ByVal bTopMost As Boolean)
            RoseNumCnt = intRoseNumCnt
            RoseTopMost = bTopMost
        End Sub

        Public Shared Sub ShowScreenAllRoseForm()
            Dim i As Integer
            Dim roseForm As clsFormWithoutActivation
            Dim screenArea As Rectangle = My.Computer.Screen.WorkingArea
            Randomize()
            ' A count of 0 or less skips the loop, so no window is shown.
            For i = 1 To RoseNumCnt
                roseForm = New clsFormWithoutActivation
                With roseForm
                    ' Numbering from 1 gives each window a distinct name.
                    .Name = "Frm_ScreenAllRose" & CStr(i)
                    .Size = New Size(32, 32)
                    .BackColor = Color.Red
                    ' With a working-area width of 1920, X is picked from 0 to 1888, so the
                    ' 32-pixel square stays inside that width. Y follows the same rule on the
                    ' height.
                    .Location = New Point(CInt(Math.Round((screenArea.Width - .Width) * Rnd())), CInt(Math.Round((screenArea.Height - .Height) * Rnd())))
                    .TopMost = RoseTopMost
                    .Show()
                End With
            Next i
        End Sub
    End Class

End Class
