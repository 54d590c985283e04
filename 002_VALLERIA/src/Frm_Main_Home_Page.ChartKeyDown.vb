' Moves the first chart area's X cursor one interval left or right on the arrow keys, refreshes
' the cursor display, stores the new position and clears any selection.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Media
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D


Partial Public Class Frm_Main_Home_Page
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set on every call to ChartKeyDown, even for keys that leave the cursor where it is.
    ''' </summary>
    Private cursorXPosition As Double

    Private Sub ChartKeyDown(ByVal d As System.Windows.Forms.KeyEventArgs) '定义键盘事件
        Dim cursorX As System.Windows.Forms.DataVisualization.Charting.Cursor
        ' Any key other than Right or Left matches no case, so nothing moves, but the steps after
        ' End Select still run.
        Select Case True
            Case d.KeyCode = Keys.Right
                cursorX = GetChart().ChartAreas(0).CursorX
                ' For example, position 10 with interval 1 becomes 11; no bound is checked here.
                cursorX.Position = cursorX.Position + GetChart().ChartAreas(0).CursorX.Interval

            Case d.KeyCode = Keys.Left
                cursorX = GetChart().ChartAreas(0).CursorX
                cursorX.Position = cursorX.Position - GetChart().ChartAreas(0).CursorX.Interval
        End Select

        UpdateCursorDisplay()
        cursorXPosition = GetChart().ChartAreas(0).CursorX.Position '定义时间轴竖线对应的图像位置(为了抠图路径）
        GetChart().ChartAreas(0).CursorX.SelectionStart = Double.NaN '返回没有起止时间区域
        GetChart().ChartAreas(0).CursorX.SelectionEnd = Double.NaN

    End Sub
End Class
