' Fits the form to the screen's working area, places photos into numbered panels in turns, and
' runs a double-click sleep toggle plus an animated-image player. 自动滚屏初始化实例化运行控件 resets the state,
' hides the form above the screen, loads the image data and fills the panels. It then stretches
' the panels and labels by the width and height ratios and starts tmr轮显. 照片轮流滚动显示 keeps its place
' in int当前索引 between calls. isSleepForever is shared between 切换睡眠状态, which flips it, and
' MyThreadSleepTime_Forever, which polls it.
Partial Public Class Frm_ScreenPhotoBoardTree
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set True only when getImgData fails, which makes MyThreadSleepTime_Forever return even while
    ''' sleep is still on.
    ''' </summary>
    Private bln自动滚屏 As Boolean
    ''' <summary>
    ''' Position in lstTriangleImage of the next photo to show; it persists between rotation calls,
    ''' so each pass continues where the last one stopped.
    ''' </summary>
    Private int当前索引 As Integer
    Private int开始查找控件 As Integer
    ''' <summary>
    ''' Upper bound for the panel loops; panels are found by a looked-up prefix followed by the
    ''' numbers 1 to this count.
    ''' </summary>
    Private int控件数量 As Integer
    Private int窗体宽 As Integer
    Private int窗体高 As Integer

    ''' <summary>
    ''' 照片集合
    ''' </summary>
    ''' <remarks>用于轮换图片播放</remarks>
    Private lstTriangleImage() As Drawing.Bitmap
    ''' <summary>
    ''' Slots 0 to 4 are assigned to the five icon boxes during initialisation, so at least five
    ''' entries must exist by then.
    ''' </summary>
    Private Shared arr图标() As Drawing.Bitmap
    Private Shared int控件名 As Integer
    Private Shared bln图片播放完 As Boolean

    Private bln循环播放 As Boolean

    Private bln静音 As Boolean
    Private Shared int标准控件 As Integer

    Private bln渐变图片 As Boolean
    Private Shared int图片计数 As Integer

    ''' <summary>
    ''' 自动滚屏初始化实例化运行控件
    ''' </summary>
    Private Sub 自动滚屏初始化实例化运行控件()
        Dim dbl高比例 As Double
        Dim int标签数 As Integer, int原窗体高 As Integer, int原窗体宽 As Integer
        Dim str查找控件名 As String
        Dim dbl宽比例 As Double
        Dim i As Integer, int控件高 As Integer, int控件左部 As Integer, int控件头部 As Integer, int控件宽 As Integer
        Dim pl As Panel
        Dim j As Integer, int标签左部 As Integer, int标签头部 As Integer
        Dim lb As Label

        Try
            ' Every flag and counter is reset first, so a repeated initialisation starts the
            ' rotation from the first photo.
            int当前索引 = 0
            int开始查找控件 = 1
            bln自动滚屏 = False
            bln图片播放完 = False
            bln循环播放 = False
            int控件名 = 0
            isSleepForever = False
            bln静音 = False
            int标准控件 = 0
            bln渐变图片 = True
            int图片计数 = 0

            With Me
                ' Moving the form up by its own height keeps it off screen while the panels are
                ' filled and rescaled.
                .Location = New Point(0, .Height * -1)
                .pnlTools.Visible = False
                .chkOption1.CheckState = CheckState.Checked
                .chkOption2.CheckState = CheckState.Checked
            End With

            ' On failure the form stays off screen, pnlTools stays hidden and the timer is never
            ' started.
            If Not getImgData() Then
                bln自动滚屏 = True
                Exit Sub
            End If

            初始化轮显控件()

            照片轮流滚动显示()

            Me.int窗体宽 = My.Computer.Screen.WorkingArea.Width

            Me.int窗体高 = My.Computer.Screen.WorkingArea.Height

            ' 窗体宽
            int原窗体宽 = Me.Width
            ' 窗体高
            int原窗体高 = Me.Height

            With Me
                .Width = int窗体宽
                .Height = int窗体高
                .Location = New Point(0, 0)
            End With

            ' 宽比例
            dbl宽比例 = int窗体宽 / int原窗体宽
            ' 高比例
            dbl高比例 = int窗体高 / int原窗体高

            str查找控件名 = StringProtection.StringTable.GetString(714300)

            For i = 1 To int控件数量
                ' Find searches nested containers; if no match exists, index (0) throws and the
                ' Catch block abandons the rest of the layout.
                pl = DirectCast(Me.Controls.Find(str查找控件名 & CStr(i), True)(0), Panel)

                ' 窗体控件宽
                int控件宽 = pl.Width
                ' 窗体控件高
                int控件高 = pl.Height

                ' Math.Round defaults to banker's rounding, so 2.5 becomes 2 and 3.5 becomes 4.
                int控件宽 = CInt(Math.Round(int控件宽 * dbl宽比例))
                int控件高 = CInt(Math.Round(int控件高 * dbl高比例))

                '宽度
                pl.Width = int控件宽
                ' 高度
                pl.Height = int控件高

                ' 控件左部位置
                int控件左部 = pl.Left
                ' 控件顶部位置
                int控件头部 = pl.Top

                int控件左部 = CInt(Math.Round(int控件左部 * dbl宽比例))
                int控件头部 = CInt(Math.Round(int控件头部 * dbl高比例))

                ' 左部
                pl.Left = int控件左部
                ' 顶部
                pl.Top = int控件头部
            Next

            int标签数 = 5

            str查找控件名 = StringProtection.StringTable.GetString(714320)

            For j = 1 To int标签数
                lb = DirectCast(Me.Controls.Find(str查找控件名 & CStr(j), True)(0), Label)

                int标签左部 = lb.Left
                int标签头部 = lb.Top

                int标签左部 = CInt(Math.Round(int标签左部 * dbl宽比例))
                int标签头部 = CInt(Math.Round(int标签头部 * dbl高比例))

                ' The first label ignores scaling and is pinned 300 px from the right and 15 px
                ' from the bottom; for example, 1920x1040 with a 100x20 label gives Left 1520 and
                ' Top 1005.
                If j = 1 Then
                    lb.Left = int窗体宽 - lb.Width - 300
                    lb.Top = int窗体高 - lb.Height - 15
                Else
                    lb.Left = int标签左部
                    lb.Top = int标签头部
                End If
            Next

            picIcon1.Image = arr图标(0)
            picIcon2.Image = arr图标(1)
            picIcon3.Image = arr图标(2)
            picIcon4.Image = arr图标(3)
            picIcon5.Image = arr图标(4)

            pnlTools.Visible = True

            tmr轮显.Start()

            Utilities.CommonTools.ReleaseResources()
        Catch ex As Exception
            ' Any exception during setup shows a message and returns before the timer starts.
            MsgBox(StringProtection.StringTable.GetString(714346) & ex.Message, MsgBoxStyle.Exclamation, StringProtection.StringTable.GetString(714382))
            Return
        End Try
    End Sub

    ''' <summary>
    ''' 控件中的照片轮流滚动显示
    ''' </summary>
    Private Sub 照片轮流滚动显示()

        Dim str查找控件名 As String, i As Integer
        Dim pl As Panel

        Try
            ' Wraps to the first photo when the previous pass used up the list.
            If int当前索引 >= lstTriangleImage.Length Then
                int当前索引 = 0
            End If

            str查找控件名 = StringProtection.StringTable.GetString(714398)

            For i = 1 To int控件数量
                pl = DirectCast(Me.Controls.Find(str查找控件名 & CStr(i), True)(0), Panel)

                ' If the photos run out partway through a pass, the remaining panels keep their
                ' old images; for example, 7 photos and 3 panels show 0-2, 3-5, then only 6, and
                ' the next call restarts at 0.
                If int当前索引 >= lstTriangleImage.Length Then
                    Exit For
                End If

                ' The index is advanced before use, so the photo shown is at int当前索引 - 1.
                int当前索引 = int当前索引 + 1

                pl.BackgroundImage = lstTriangleImage(int当前索引 - 1)

                ' Update repaints at once instead of waiting for the message loop.
                pl.Update()
            Next

        Catch ex As Exception
            MsgBox(StringProtection.StringTable.GetString(714418) & ex.Message, MsgBoxStyle.Exclamation, StringProtection.StringTable.GetString(714454))
            Return
        End Try

    End Sub

    ''' <summary>
    ''' 休眠状态下等待，直到解除休眠或自动滚屏结束
    ''' </summary>
    Public Sub MyThreadSleepTime_Forever()
        Try
            ' Polls every 50 ms until a double-click clears isSleepForever or a failed image load
            ' sets bln自动滚屏.
            Do While isSleepForever

                If bln自动滚屏 Then Return

                Utilities.CommonTools.Delay(50)

            Loop

        Catch ex As Exception
            MsgBox(StringProtection.StringTable.GetString(714470) & ex.Message, MsgBoxStyle.Exclamation, StringProtection.StringTable.GetString(714506))
            Return
        End Try

    End Sub

    ''' <summary>
    ''' 关闭并释放窗体
    ''' </summary>
    Private Sub 关闭窗体(ByVal frm窗体 As Form)
        Dim ctl As Control
        Dim lbl As Label

        Try
            With frm窗体
                ' A hidden form is left neither closed nor disposed.
                If Not .Visible Then Exit Sub
            End With

            For Each ctl In frm窗体.Controls
                If TypeOf ctl Is Label Then
                    lbl = CType(ctl, Label)
                    ' The label's image reference is cleared before the label itself is disposed.
                    lbl.Image = Nothing
                    lbl.Dispose()
                End If
            Next

            With frm窗体
                .Close()
                .Dispose()
            End With
        Catch ex As Exception
            MsgBox(StringProtection.StringTable.GetString(714522) & ex.Message, MsgBoxStyle.Exclamation, StringProtection.StringTable.GetString(714558))
        End Try
    End Sub

    ''' <summary>
    ''' 设置窗体位置
    ''' </summary>
    ''' <param name="frm窗体">要设置的窗体</param>
    ''' <param name="int左边">左边留白</param>
    ''' <param name="int上边">上边留白</param>
    Private Sub 设置窗体位置(ByVal frm窗体 As Form, ByVal int左边 As Integer, ByVal int上边 As Integer)
        Try
            With frm窗体
                .Location = New Point(int左边, int上边)
                .Update()
            End With
        Catch ex As Exception
            MsgBox(StringProtection.StringTable.GetString(714574) & ex.Message, MsgBoxStyle.Exclamation, StringProtection.StringTable.GetString(714610))
        End Try
    End Sub

    ''' <summary>
    ''' 睡眠或解除睡眠
    ''' </summary>
    ''' <remarks>isSleepForever 在 True 与 False 之间切换</remarks>
    Private Sub 切换睡眠状态(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDoubleClick, myPanelPhoto.MouseDoubleClick
        Try
            ' Double-clicking either the form or myPanelPhoto flips the state that
            ' MyThreadSleepTime_Forever waits on.
            If isSleepForever Then
                isSleepForever = False
            Else
                isSleepForever = True
            End If
        Catch ex As Exception
            MsgBox(StringProtection.StringTable.GetString(714626) & ex.Message, MsgBoxStyle.Exclamation, StringProtection.StringTable.GetString(714662))
        End Try
    End Sub

    ''' <summary>
    ''' 图片动画效果显示
    ''' </summary>
    ''' <param name="pic可用">控件</param>
    ''' <param name="img">图片</param>
    Private Sub 动画图片显示(ByVal pic可用 As Panel, ByVal img As Bitmap)
        Dim bytValue() As Byte
        Dim _mde() As Integer
        Dim int帧数 As Integer
        Dim fdd As Imaging.FrameDimension
        Dim _pz As Graphics
        Dim i As Integer, int效果 As Integer
        Dim pi As Imaging.PropertyItem
        Dim _img As Bitmap

        Try
            _img = New Bitmap(StringProtection.StringTable.GetString(714678))

            ' Drawing goes straight onto the panel surface and is not kept when the panel
            ' repaints.
            _pz = pic可用.CreateGraphics()

            int效果 = 20736

            ' The bytes of this property item are read below as one 4-byte integer per frame.
            pi = _img.GetPropertyItem(int效果)

            bytValue = pi.Value

            fdd = New Imaging.FrameDimension(_img.FrameDimensionsList(0))

            int帧数 = _img.GetFrameCount(System.Drawing.Imaging.FrameDimension.Time)

            ReDim _mde(int帧数 - 1)

            i = 0

            ' Each frame's value is multiplied by 10 before Sleep; for example, values 10, 10 and
            ' 20 give pauses of 100, 100 and 200 ms.
            For i = 0 To int帧数 - 1
                _mde(i) = BitConverter.ToInt32(bytValue, i * 4)
            Next

            Do While True
                For i = 0 To _img.GetFrameCount(fdd) - 1
                    _img.SelectActiveFrame(fdd, i)

                    _pz.DrawImage(_img, New Point(0, 0))

                    ' DoEvents lets the form process input and paint between frames, because Sleep
                    ' blocks the calling thread.
                    Application.DoEvents()

                    Threading.Thread.Sleep(_mde(i) * 10)
                Next
            Loop

        Catch ex As Exception
            MsgBox(StringProtection.StringTable.GetString(714700) & ex.Message, MsgBoxStyle.Exclamation, StringProtection.StringTable.GetString(714736))
            Return
        Finally
            ' Both the Graphics and the bitmap are released here whichever way the Try block ends.
            If _pz IsNot Nothing Then _pz.Dispose()
            If _img IsNot Nothing Then _img.Dispose()
        End Try
    End Sub

End Class
