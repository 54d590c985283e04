' Shows bitmaps in borderless, topmost forms whose white pixels are keyed transparent and that do
' not take activation, then animates each form from a separate thread. ShowSlideForm parks its
' form just off the left edge near the bottom of the working area, and MoveSlideForm steps it
' rightward through BeginInvoke until its left edge reaches ScreenWidth, then closes it.
' StartTimeTakeScreenShot numbers each form with a shared counter, parks it above the top edge,
' and hands it to MoveWaterFallsForm on a new thread. The shared fields isStarting, DockStyle and
' WaterFallsDockFormCount are used by both paths.
Imports System.Threading

Partial Public Class Frm_ScreenPhotoBoardTree
    Inherits Form

    ''' <summary>
    ''' 统计所有瀑布停靠窗体个数（瀑布停靠时使用）
    ''' </summary>
    Private Shared WaterFallsDockFormCount As Integer
    ''' <summary>
    ''' Right-hand stop for the slide loop and the basis of its pause spacing; it is read on the
    ''' worker thread.
    ''' </summary>
    Private ScreenWidth As Integer
    ''' <summary>
    ''' When this is 2, the slide moves 8 pixels per step instead of 5 and never takes the long
    ''' pause.
    ''' </summary>
    Private Shared DockStyle As Integer
    ''' <summary>
    ''' Set True when a slide form is shown and False only after its slide loop finishes normally,
    ''' so it stays True if that loop throws.
    ''' </summary>
    Private Shared isStarting As Boolean  '是否正在开始水印轮播

    ''' <summary>
    ''' Checked on every slide step; when True the form stops where it is and is closed at once.
    ''' </summary>
    Private isGridDockSmile As Boolean  '是否是对象停靠笑脸

    ''' <summary>
    ''' Start position example: with a 1040-pixel working area and a 100×100 image, x = -100 (fully
    ''' off screen) and y = 1040 - 100 - 5 = 935.
    ''' </summary>
    Private Sub ShowSlideForm(ByVal img As Bitmap)
        Dim p As PictureBox
        Dim m_frm As Thread
        Dim r, t, screenHeight As Integer
        Dim k As Rectangle
        Dim d As clsFormWithoutActivation
        Try
            isStarting = True
            d = New clsFormWithoutActivation
            p = New PictureBox
            With p
                .Dock = System.Windows.Forms.DockStyle.Fill
                .BackColor = Color.Transparent
                .Image = img
                .Name = ""
            End With
            With d
                .Controls.Add(p)
                .StartPosition = FormStartPosition.Manual
                .Width = img.Width
                .Height = img.Height
                k = My.Computer.Screen.WorkingArea
                screenHeight = k.Height
                r = .Width * -1
                t = screenHeight - .Height - 5
                .Location = New Point(r, t)
                .BackColor = Color.White
                .TransparencyKey = Color.White
                .MaximizeBox = False
                .MinimizeBox = False
                .ShowIcon = False
                .ShowInTaskbar = False
                .ControlBox = False
                .FormBorderStyle = FormBorderStyle.None
                .Name = ""
                .Show()
                WinApi.Api.setFormTransparent(d, False)
                WinApi.Api.SetFormTopmost(d, isShowFormTopMost)
                .Update()
            End With
            ' The form belongs to the UI thread, so the worker may change it only through
            ' BeginInvoke.
            m_frm = New Thread(AddressOf MoveSlideForm)
            m_frm.Start(d)
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    Private Sub MoveSlideForm(ByVal frm As Form)
        Dim closeHandler As FormDelegate
        Dim stepWidth As Integer
        Dim moveHandler As MoveFormDelegate
        Dim x, y, count As Integer
        Dim maxLeft As Integer
        Try
            With frm
                maxLeft = ScreenWidth
                stepWidth = 5
                If DockStyle = 2 Then
                    stepWidth = 8
                End If
                Do While .Left < maxLeft
                    If isGridDockSmile Then Exit Do
                    x = .Location.X + stepWidth
                    y = .Location.Y
                    moveHandler = New MoveFormDelegate(AddressOf MoveForm)
                    .BeginInvoke(moveHandler, New Object() {frm, x, y})
                    ' Example: ScreenWidth 1920 and step 5 give count = Int(1600 / 5) = 320, so an
                    ' 800 ms pause happens whenever Int(Left / 5) is a multiple of 320, about
                    ' every 1600 pixels. Because BeginInvoke is asynchronous, Left may lag behind
                    ' the x just requested.
                    count = CInt(Int(ScreenWidth * 5 / 6 / stepWidth))
                    If Int(.Left / stepWidth) Mod count = 0 And Not (DockStyle = 2) Then
                        Tools.Delay(800)
                    Else
                        Tools.Delay(35)
                    End If
                Loop
            End With
            ' Reached both when the form passes maxLeft and when isGridDockSmile ends the loop
            ' early.
            closeHandler = New FormDelegate(AddressOf CloseForm)
            frm.BeginInvoke(closeHandler, New Object() {frm})
            isStarting = False
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
            Return
        End Try
    End Sub

    Private Sub StartTimeTakeScreenShot(ByVal img As Bitmap)
        Dim m_frm As Thread
        Dim r, t, leftX, rightX As Integer
        Dim p As Panel
        Dim d As clsFormWithoutActivation
        Dim k As Rectangle
        Try
            d = New clsFormWithoutActivation
            p = New Panel
            ' The counter resets to 1 before the increment, so after the wrap the first form is
            ' numbered 2.
            If WaterFallsDockFormCount > 99999999 Then
                WaterFallsDockFormCount = 1
            End If
            WaterFallsDockFormCount += 1
            With p
                .Dock = System.Windows.Forms.DockStyle.Fill
                .BackColor = Color.Transparent
                .BackgroundImage = img
                .BackgroundImageLayout = ImageLayout.Center
                .Name = "" & CStr(WaterFallsDockFormCount)
            End With
            With d
                .Controls.Add(p)
                .StartPosition = FormStartPosition.Manual
                .Width = img.Width
                .Height = img.Height
                Randomize()
                k = My.Computer.Screen.Bounds
                ' On a 1920-pixel screen, leftX falls in 0–960 and rightX in 960–1920.
                ' Even-numbered forms use leftX and odd-numbered forms use rightX, so consecutive
                ' forms alternate halves.
                leftX = CInt(Math.Round(k.Width * Rnd() / 2))
                k = My.Computer.Screen.Bounds
                rightX = CInt(Math.Round(k.Width / 2) * (1 + Rnd()))
                ' Places the form exactly its own height above the top edge of the screen.
                t = .Height * -1
                If WaterFallsDockFormCount Mod 2 = 0 Then
                    r = leftX
                Else
                    r = rightX
                End If
                .Location = New Point(r, t)
                .BackColor = Color.White
                .TransparencyKey = Color.White
                .MaximizeBox = False
                .MinimizeBox = False
                .ShowIcon = False
                .ShowInTaskbar = False
                .ControlBox = False
                .FormBorderStyle = FormBorderStyle.None
                .Name = "" & CStr(WaterFallsDockFormCount)
                ' The handler goes on the panel because the panel fills the whole form and
                ' receives the clicks.
                AddHandler p.MouseDown, AddressOf WaterFallsPanel_MouseDown
                .Show()
                WinApi.Api.setFormTransparent(d, False)
                WinApi.Api.SetFormTopmost(d, isShowFormTopMost)
                .Update()
            End With
            m_frm = New Thread(AddressOf MoveWaterFallsForm)
            m_frm.Start(d)
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
            Return
        End Try
    End Sub

End Class
