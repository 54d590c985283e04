' Moves the X cursor of chart area "MyChart" on ChartLine with the Left and Right arrow keys and
' extends a selection from an anchor. ProcessDialogKey lets those keys through. ChartCursorKeyMove
' steps the cursor, then ChartCursorKeepInView clamps it and scrolls the view. Only after that are
' the selection ends written.
Imports VALLERIA.common

Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Management


Partial Public Class Frm_Main_Home_Page
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selection anchor, shared across key presses; it is taken from the cursor position only while
    ''' it holds NaN, so later presses keep the first anchor.
    ''' </summary>
    Private cursorSelectionStart As Double

    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean

        ' Returning False keeps the form from treating Left and Right as dialog keys, so they
        ' reach the key handlers.
        If keyData = Keys.Left Or keyData = Keys.Right Then

            Return False
        Else
            Return MyBase.ProcessDialogKey(keyData)

        End If

    End Function

    ''' <summary>
    ''' 处理Right和Left
    ''' </summary>
    ''' <param name="d"></param>
    ''' <remarks></remarks>
    Private Sub ChartCursorKeyMove(ByVal d As KeyEventArgs)
        ' keyCode 37向左箭头 39 向右箭头
        If d.KeyCode = Keys.Right Then

            If Double.IsNaN(cursorSelectionStart) Then

                cursorSelectionStart = ChartLine.ChartAreas.Item("MyChart").CursorX.Position
            End If
            ' Steps by CursorX.Interval, e.g. position 10 with interval 1 becomes 11.
            ChartLine.ChartAreas.Item("MyChart").CursorX.Position += ChartLine.ChartAreas.Item("MyChart").CursorX.Interval

        ElseIf d.KeyCode = Keys.Left Then

            If Double.IsNaN(cursorSelectionStart) Then

                cursorSelectionStart = ChartLine.ChartAreas.Item("MyChart").CursorX.Position
            End If
            ChartLine.ChartAreas.Item("MyChart").CursorX.Position -= ChartLine.ChartAreas.Item("MyChart").CursorX.Interval
        End If

        ' Clamping runs before SelectionEnd is set, so the selection ends at the corrected
        ' position.
        ChartCursorKeepInView()
        '这个时间没找到，试试手动赋值，妈的相对官方BUG了
        ChartLine.ChartAreas.Item("MyChart").CursorX.SelectionStart = cursorSelectionStart
        ChartLine.ChartAreas.Item("MyChart").CursorX.SelectionEnd _
         = ChartLine.ChartAreas.Item("MyChart").CursorX.Position

    End Sub

    ''' <summary>
    ''' 图表光标限制在范围内，并滚动视图跟着移动
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ChartCursorKeepInView()
        ' Fixed bounds 0 and 75, e.g. 76 becomes 75.
        If ChartLine.ChartAreas.Item("MyChart").CursorX.Position < 0 Then

            ChartLine.ChartAreas.Item("MyChart").CursorX.Position = 0
        ElseIf ChartLine.ChartAreas.Item("MyChart").CursorX.Position > 75 Then

            ChartLine.ChartAreas.Item("MyChart").CursorX.Position = 75
        End If

        If ChartLine.ChartAreas.Item("MyChart").CursorX.Position < ChartLine.ChartAreas.Item("MyChart").AxisX.ScaleView.Position Then

            ChartLine.ChartAreas.Item("MyChart").AxisX.ScaleView.Position = ChartLine.ChartAreas.Item("MyChart").CursorX.Position

        ElseIf ChartLine.ChartAreas.Item("MyChart").CursorX.Position > ChartLine.ChartAreas.Item("MyChart").AxisX.ScaleView.Position + ChartLine.ChartAreas.Item("MyChart").AxisX.ScaleView.Size Then

            ' Puts the cursor at the view's right edge: with size 20 and cursor 50, the view
            ' starts at 30.
            ChartLine.ChartAreas.Item("MyChart").AxisX.ScaleView.Position = ChartLine.ChartAreas.Item("MyChart").CursorX.Position - ChartLine.ChartAreas.Item("MyChart").AxisX.ScaleView.Size
        End If
    End Sub

End Class
