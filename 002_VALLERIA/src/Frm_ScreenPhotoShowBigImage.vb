' Shows one image in a maximized form inside a panel that can be dragged, zoomed and rotated, with
' a zoom-percentage label and a close button that follow the panel. The caller fills myPhotoImg,
' myParentForm and myParentObject before the form loads. Load copies the parent's top-most
' setting, calls ShowPhotoImg and only then hooks the mouse wheel. The zoom factor in
' myKeepBiLiText is changed by ShowPhotoImg, the wheel handler and the seven fixed-scale menu
' items, each of which then calls SetPicBoxShow to resize the panel, clamp the factor and sync the
' menu checks. Rotate splits any angle into one of four quadrant helpers, and the rotate command
' feeds it 90 degrees per click.
Partial Public Class Frm_ScreenPhotoShowBigImage

    ''' <summary>
    ''' Load closes the form at once when myPhotoImg is Nothing; myParentForm is read for its
    ''' TopMost setting; myParentObject is used through late binding, so any object with a Location
    ''' property gives the panel's starting point, and anything else throws at run time into
    ''' ShowPhotoImg's handler.
    ''' </summary>
    Public myParentForm As Form, myPhotoImg As Image, myParentObject As Object
    ''' <summary>
    ''' Zoom factor, where 1 means 100%; multiplied by the image's pixel size to get the panel size
    ''' and shown as a percentage in lblBiLiText.
    ''' </summary>
    Private myKeepBiLiText As Double '保持放大缩小时的比例系数
    ''' <summary>
    ''' Amount added or removed per wheel notch, also used to push the factor back inside
    ''' SetPicBoxShow's limits.
    ''' </summary>
    Private myKeepAdd As Double '每次放大缩小的步长
    ''' <summary>
    ''' Offset added to the screen mouse position while dragging to get the panel's new location.
    ''' </summary>
    Private myCurrentPoint As Point
    ''' <summary>
    ''' Panel and picture box found on the last drag event, kept between MouseMove calls.
    ''' </summary>
    Private myPmTempParentPanel As Panel, myPmTempPicBox As PictureBox
    ''' <summary>
    ''' Counts 90-degree turns made by cmRotate_Click; it is wrapped back to 0 after four turns.
    ''' </summary>
    Private myMoveImageCount As Integer '旋转次数计数

    Public Sub New()
        InitializeComponent()
        ' Both the panel and the picture box go to the same MouseDown handler, so a press anywhere
        ' on the image can start a drag.
        AddHandler myPanel.MouseDown, AddressOf pic_MouseDown
        AddHandler myPictureBox.MouseDown, AddressOf pic_MouseDown
        ' Starts at 100% with 10% steps; ShowPhotoImg may lower the factor for wide images before
        ' the first draw.
        myKeepBiLiText = 1
        myKeepAdd = 0.1
    End Sub

    Private Sub Frm_ScreenPhotoShowBigImage_Disposed(ByVal d As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        myOperateLog.Insert(myOperateLog.Get_module_name(Me.Name), "释放")
    End Sub

    '显示图片
    Public Sub ShowPhotoImg()
        ' Any failure here, including a late-bound Location that does not exist, ends in a message
        ' box instead of propagating to Load.
        Try
            '判断合法
            If (myPhotoImg Is Nothing) Then Exit Sub
            Dim maxWidth As Integer, formWidth As Integer, formHeight As Integer
            Dim left As Integer, top As Integer, labLeft As Integer, labTop As Integer
            Dim ctrlPictureBox As PictureBox, ctrlTempParentPanel As Panel, ctrlTempLabel As Label, ctrlTempPicBox As PictureBox
            ' Images wider than 500 px start at a factor that fits about 500 px, rounded to one
            ' decimal: width 1200 gives 500/1200 = 0.4167, rounded to 0.4, so the panel is 480 px
            ' wide; narrower images keep the current factor.
            maxWidth = myPhotoImg.Width
            If (maxWidth > 500) Then
                myKeepBiLiText = Math.Round(500 / maxWidth, 1)
            End If

            '设置窗体的最大宽度和高度
            Me.WindowState = FormWindowState.Maximized
            ' The image must be assigned before SetPicBoxShow, which reads its size from
            ' myPictureBox.Image, and the panel must be sized before the clamping below, which
            ' uses its Width and Height.
            ctrlPictureBox = Me.myPictureBox
            ctrlPictureBox.Image = myPhotoImg
            ctrlPictureBox.Visible = True
            ctrlPictureBox = Nothing
            Call SetPicBoxShow(myPictureBox.Image)

            ctrlTempParentPanel = Me.myPanel
            ' The form size is read after maximizing so the clamp uses the maximized bounds.
            formWidth = Me.Width '当前窗体的宽度
            formHeight = Me.Height '当前窗体的高度
            ' The panel starts at the parent object's location, clamped into the form: with a form
            ' 1366 wide, a 480 wide panel and left 1000, left becomes 1366 - 480 = 886; negative
            ' values become 0, and a panel wider than the form ends with a negative left because
            ' the right-edge clamp runs last.
            left = myParentObject.Location.X
            top = myParentObject.Location.Y
            If (left < 0) Then left = 0
            If (top < 0) Then top = 0
            If (left + ctrlTempParentPanel.Width > formWidth) Then
                left = formWidth - ctrlTempParentPanel.Width
            End If
            If (top + ctrlTempParentPanel.Height > formHeight) Then
                top = formHeight - ctrlTempParentPanel.Height
            End If
            ctrlTempParentPanel.Location = New Point(left, top)
            ctrlTempParentPanel.Visible = True
            ctrlTempParentPanel.BringToFront()
            ctrlTempParentPanel = Nothing

            ctrlTempLabel = lblBiLiText
            ' Centres the label inside the panel but caps each offset at 300: a 1000 px panel with
            ' a 60 px label gives 470, which is cut to 300.
            labLeft = Int((Me.myPanel.Width - ctrlTempLabel.Width) / 2)
            labTop = Int((Me.myPanel.Height - ctrlTempLabel.Height) / 2)
            If (labLeft > 300) Then
                labLeft = 300
            End If
            If (labTop > 300) Then
                labTop = 300
            End If
            ctrlTempLabel.Left = labLeft
            ctrlTempLabel.Top = labTop
            ctrlTempLabel.Visible = True
            ctrlTempLabel = Nothing

            ctrlTempPicBox = btnPictureBox
            ' Places the close button 13 px in from the panel's right edge and 32 px above its
            ' top; SetPicBoxShow, pic_MouseMove and cmRotate_Click use the same formula and must
            ' stay in step with this.
            ctrlTempPicBox.Left = Me.myPanel.Left + Me.myPanel.Width - 13
            ctrlTempPicBox.Top = Me.myPanel.Top - 32
            ctrlTempPicBox.Visible = True
            ctrlTempPicBox = Nothing

            ' Focus on the picture box lets it receive the mouse wheel events handled by
            ' pic_MouseWheel.
            Me.Activate()
            Me.myPictureBox.Focus()
        Catch ex As Exception
            MsgBox("图片在整图时出现错误了：" & ex.Message, MsgBoxStyle.Exclamation, "友情提示")
        End Try
    End Sub

    ''' <summary>
    ''' Resizes the panel to the image size times the zoom factor, keeps the factor between its
    ''' limits, and refreshes the label, close button and menu checks.
    ''' </summary>
    Private Sub SetPicBoxShow(ByVal bmpImg As Image)
        Try
            If (bmpImg Is Nothing) Then Exit Sub

            Dim sngBili As Double, strBiLiText As String, maxBiLiValue As Double
            Dim currentImgWidth As Integer, currentImgHeight As Integer
            Dim maxImgWidth As Integer, maxImgHeight As Integer
            Dim left As Integer, top As Integer
            Dim ctrlParentPanel As Panel, ctrlLabel As Label, ctrlPictureBox As PictureBox
            '图片的原始宽度
            maxImgWidth = bmpImg.Width
            maxImgHeight = bmpImg.Height
            ' Upper zoom limit, 800%.
            maxBiLiValue = 8
            '得到按比例调整后的图片的宽度和高度
            currentImgWidth = Int(maxImgWidth * myKeepBiLiText)
            currentImgHeight = Int(maxImgHeight * myKeepBiLiText)
            ' Above 8 the factor steps back once and the method returns without resizing, so a
            ' wheel notch from 8.0 to 8.1 returns to 8.0 and leaves the view unchanged.
            If (myKeepBiLiText > maxBiLiValue) Then
                myKeepBiLiText = myKeepBiLiText - myKeepAdd
                Exit Sub
            End If
            ' Width floor of 100 px: height follows in proportion and the factor rises one step so
            ' later notches climb out of the floor; an 800 by 600 image at 0.1 is drawn at 100 by
            ' 75 and the factor becomes 0.2.
            If (currentImgWidth <= 100) Then
                currentImgWidth = 100
                currentImgHeight = Int(maxImgHeight * currentImgWidth / maxImgWidth)
                myKeepBiLiText = myKeepBiLiText + myKeepAdd
            End If
            ' Height floor of 50 px, applied after the width rule, so both can fire in one call
            ' and add two steps: a 1000 by 100 image at 0.2 gives height 20, raised to 50 with
            ' width 500, and the factor becomes 0.3.
            If (currentImgHeight <= 50) Then
                currentImgHeight = 50
                currentImgWidth = Int(maxImgWidth * currentImgHeight / maxImgHeight)
                myKeepBiLiText = myKeepBiLiText + myKeepAdd
            End If
            ' Shows the factor as a percentage rounded to two decimals, so 0.4 becomes "40%" and
            ' small floating errors from repeated 0.1 steps disappear from the text.
            sngBili = Math.Round(myKeepBiLiText * 100, 2)
            strBiLiText = sngBili & "%"

            ctrlParentPanel = myPanel
            ctrlParentPanel.Width = currentImgWidth
            ctrlParentPanel.Height = currentImgHeight
            ctrlParentPanel = Nothing

            '将Label放置在图片中间
            ctrlLabel = lblBiLiText
            left = Int((Me.myPanel.Width - ctrlLabel.Width) / 2)
            top = Int((Me.myPanel.Height - ctrlLabel.Height) / 2)
            If (left > 300) Then
                left = 300
            End If
            If (top > 300) Then
                top = 300
            End If
            ctrlLabel.Left = left
            ctrlLabel.Top = top
            ctrlLabel.Text = strBiLiText
            ctrlLabel.Visible = True
            ctrlLabel = Nothing

            ctrlPictureBox = btnPictureBox
            ctrlPictureBox.Left = Me.myPanel.Left + Me.myPanel.Width - 13
            ctrlPictureBox.Top = Me.myPanel.Top - 32
            ctrlPictureBox.Visible = True
            ctrlPictureBox = Nothing

            ' Each of the seven menu items is checked only when the factor, rounded to two
            ' decimals, equals its fixed scale; the rounding lets a value such as
            ' 0.7999999999999999 reached by wheel steps still check the 0.8 item.
            If (System.Math.Round(myKeepBiLiText, 2) = 0.5) Then
                Me.cmSuoFang_1.CheckState = CheckState.Checked
            Else
                Me.cmSuoFang_1.CheckState = CheckState.Unchecked
            End If
            If (System.Math.Round(myKeepBiLiText, 2) = 0.8) Then
                Me.cmSuoFang_2.CheckState = CheckState.Checked
            Else
                Me.cmSuoFang_2.CheckState = CheckState.Unchecked
            End If
            If (System.Math.Round(myKeepBiLiText, 2) = 1) Then
                Me.cmSuoFang_3.CheckState = CheckState.Checked
            Else
                Me.cmSuoFang_3.CheckState = CheckState.Unchecked
            End If
            If (System.Math.Round(myKeepBiLiText, 2) = 1.5) Then
                Me.cmSuoFang_4.CheckState = CheckState.Checked
            Else
                Me.cmSuoFang_4.CheckState = CheckState.Unchecked
            End If
            If (System.Math.Round(myKeepBiLiText, 2) = 2) Then
                Me.cmSuoFang_5.CheckState = CheckState.Checked
            Else
                Me.cmSuoFang_5.CheckState = CheckState.Unchecked
            End If
            If (System.Math.Round(myKeepBiLiText, 2) = 4) Then
                Me.cmSuoFang_6.CheckState = CheckState.Checked
            Else
                Me.cmSuoFang_6.CheckState = CheckState.Unchecked
            End If
            If (System.Math.Round(myKeepBiLiText, 2) = 8) Then
                Me.cmSuoFang_7.CheckState = CheckState.Checked
            Else
                Me.cmSuoFang_7.CheckState = CheckState.Unchecked
            End If
        Catch ex As Exception
            MsgBox("设置缩放比例时，出错了：" & ex.Message, MsgBoxStyle.Exclamation, "友情提示")
        End Try
    End Sub

    Private Sub ckCurrentBiLiText(ByVal biLiText As Double)
        Try
            ' Sets the factor directly; SetPicBoxShow still applies its limits, and 8 itself
            ' passes because only values above 8 are rejected.
            myKeepBiLiText = biLiText
            Call SetPicBoxShow(myPictureBox.Image)
        Catch ex As Exception
            MsgBox("设置缩放比例：" & ex.Message, MsgBoxStyle.Exclamation, "友情提示")
        End Try
    End Sub

    ''' <summary>
    ''' Returns a new bitmap holding the source turned by the given angle, or Nothing when the
    ''' source is Nothing or a helper throws, since myBitmap then stays Nothing.
    ''' </summary>
    Public Function Rotate(ByVal imgSource As Image, ByVal degree As Integer) As Image
        Dim myBitmap As Image
        '此处对角度范围做了处理，不管用户是从0~359之内来旋转，还是大于360度
        degree = degree Mod 360 '保持0~359度之间
        If (degree < 0) Then degree = 360 + degree
        If (imgSource Is Nothing) Then
            Rotate = Nothing
        Else
            myBitmap = Nothing
            Try
                Select Case (degree)
                    Case 0 To 89
                        myBitmap = imgRotateQ0to89(imgSource, degree)
                    Case 90 To 179
                        myBitmap = imgRotateQ90to179(imgSource, degree)
                    Case 180 To 269
                        myBitmap = imgRotateQ180to269(imgSource, degree)
                    Case 270 To 359
                        myBitmap = imgRotateQ270to359(imgSource, degree)
                End Select
            Catch ex As Exception
                MsgBox("旋转图片的时候出错啦：" & ex.Message, MsgBoxStyle.Exclamation, "友情提示")
            End Try
            Rotate = myBitmap
        End If
    End Function

    '旋转0-89度
    Private Function imgRotateQ0to89(ByVal img As Image, ByVal degree As Integer) As Image
        ' The new bitmap is the bounding box of the turned rectangle, w*cos + h*sin by w*sin +
        ' h*cos; a 200 by 100 image at 30 degrees gives 223.2 and 186.6, stored as 223 by 187 by
        ' Integer conversion.
        Dim fstRadian As Double, frameWidth As Integer, frameHeight As Integer, bmp As Bitmap, gR As Graphics
        fstRadian = degree / 180 * Math.PI '矩形的倾斜角
        frameWidth = img.Width() * Math.Cos(fstRadian) + img.Height() * Math.Sin(fstRadian)
        frameHeight = img.Width() * Math.Sin(fstRadian) + img.Height() * Math.Cos(fstRadian)
        ' The output is 24-bit RGB, so any transparency in the source is not kept in the result.
        bmp = New Bitmap(frameWidth, frameHeight, System.Drawing.Imaging.PixelFormat.Format24bppRgb)
        gR = Graphics.FromImage(bmp)
        '开始平移、旋转参考系坐标
        gR.TranslateTransform(img.Height() * Math.Sin(fstRadian), 0)
        gR.RotateTransform(degree)
        gR.DrawImage(img, New Rectangle(0, 0, img.Width, img.Height))
        gR.Dispose()
        imgRotateQ0to89 = bmp
    End Function

    '旋转90-179度
    Private Function imgRotateQ90to179(ByVal img As Image, ByVal degree As Integer) As Image
        Dim fstRadian As Double, frameWidth As Integer, frameHeight As Integer, bmp As Bitmap, gR As Graphics
        ' The angle is measured from 90, so width and height swap roles; at exactly 90 degrees a
        ' 200 by 100 image gives a 100 by 200 bitmap.
        fstRadian = (degree - 90) / 180 * Math.PI '矩形的倾斜角
        frameHeight = img.Width() * Math.Cos(fstRadian) + img.Height() * Math.Sin(fstRadian)
        frameWidth = img.Width() * Math.Sin(fstRadian) + img.Height() * Math.Cos(fstRadian)
        bmp = New Bitmap(frameWidth, frameHeight, System.Drawing.Imaging.PixelFormat.Format24bppRgb)
        gR = Graphics.FromImage(bmp)
        '开始平移、旋转参考系坐标
        gR.TranslateTransform(frameWidth, img.Height() * Math.Sin(fstRadian))
        gR.RotateTransform(degree)
        gR.DrawImage(img, New Rectangle(0, 0, img.Width, img.Height))
        gR.Dispose()
        imgRotateQ90to179 = bmp
    End Function

    '旋转180-269度
    Private Function imgRotateQ180to269(ByVal img As Image, ByVal degree As Integer) As Image
        Dim fstRadian As Double, frameWidth As Integer, frameHeight As Integer, bmp As Bitmap, gR As Graphics
        ' At exactly 180 degrees the bitmap keeps the source size, and the shift by (w, h) moves
        ' the points (-x, -y) back into range.
        fstRadian = (degree - 180) / 180 * Math.PI '矩形的倾斜角
        frameWidth = img.Width() * Math.Cos(fstRadian) + img.Height() * Math.Sin(fstRadian)
        frameHeight = img.Width() * Math.Sin(fstRadian) + img.Height() * Math.Cos(fstRadian)
        bmp = New Bitmap(frameWidth, frameHeight, System.Drawing.Imaging.PixelFormat.Format24bppRgb)
        gR = Graphics.FromImage(bmp)
        '开始平移、旋转参考系坐标
        gR.TranslateTransform(img.Width() * Math.Cos(fstRadian), frameHeight)
        gR.RotateTransform(degree)
        gR.DrawImage(img, New Rectangle(0, 0, img.Width, img.Height))
        gR.Dispose()
        imgRotateQ180to269 = bmp
    End Function

    '旋转270-359度
    Private Function imgRotateQ270to359(ByVal img As Image, ByVal degree As Integer) As Image
        Dim fstRadian As Double, frameWidth As Integer, frameHeight As Integer, bmp As Bitmap, gR As Graphics
        ' At exactly 270 degrees a point (x, y) goes to (y, -x), so the shift down by w keeps y
        ' inside 0..w in a bitmap h wide and w high.
        fstRadian = (degree - 270) / 180 * Math.PI '矩形的倾斜角
        frameHeight = img.Width() * Math.Cos(fstRadian) + img.Height() * Math.Sin(fstRadian)
        frameWidth = img.Width() * Math.Sin(fstRadian) + img.Height() * Math.Cos(fstRadian)
        bmp = New Bitmap(frameWidth, frameHeight, System.Drawing.Imaging.PixelFormat.Format24bppRgb)
        gR = Graphics.FromImage(bmp)
        '开始平移、旋转参考系坐标
        gR.TranslateTransform(0, img.Width() * Math.Cos(fstRadian))
        gR.RotateTransform(degree)
        gR.DrawImage(img, New Rectangle(0, 0, img.Width, img.Height))
        gR.Dispose()
        imgRotateQ270to359 = bmp
    End Function

    Private Sub pic_MouseWheel(ByVal d As Object, ByVal e As MouseEventArgs)
        Try
            ' A positive Delta zooms in by one step; zero or negative zooms out, with no lower
            ' bound here because SetPicBoxShow's pixel floors push the factor back up.
            Dim IsUp As Boolean = (e.Delta > 0)
            If (IsUp) Then
                myKeepBiLiText = myKeepBiLiText + myKeepAdd
            Else
                myKeepBiLiText = myKeepBiLiText - myKeepAdd
            End If
            Call SetPicBoxShow(myPictureBox.Image)
        Catch ex As Exception
            MsgBox("调整图片放大缩小时报错：" & ex.Message, MsgBoxStyle.Exclamation, "友情提示")
        End Try
    End Sub

    '绑定按钮事件
    Private Sub Frm_ScreenPhotoShowBigImage_Load(ByVal d As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim myTopMost As Boolean
            ' Without an image there is nothing to show, so the form closes before any setup; a
            ' Nothing myParentForm makes the next read throw into the handler below.
            If (myPhotoImg Is Nothing) Then
                Me.Close()
                Exit Sub
            End If
            '第一步：初始化窗体，与主调用窗体保持同样的置顶
            myTopMost = myParentForm.TopMost
            Me.TopMost = myTopMost
            Call FromAlwaysTopMost.SetFormTopmost(Me, myTopMost)
            '第二步：通过调用来显示一张图片
            Call ShowPhotoImg()
            ' The rotation count restarts for each image shown.
            myMoveImageCount = 0
            '第三步：初始化，放大缩小相关
            AddHandler myPictureBox.MouseWheel, AddressOf pic_MouseWheel
        Catch ex As Exception
            MsgBox("加载图片的时候出错了：" & ex.Message, MsgBoxStyle.Exclamation, "友情提示")
        End Try
    End Sub

    Private Sub Frm_ScreenPhotoShowBigImage_FormClosed(ByVal d As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        myOperateLog.Insert(myOperateLog.Get_module_name(Me.Name), "")
    End Sub

    '图片可以整体移动
    Private Sub pic_MouseMove(ByVal d As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles myPanel.MouseMove, myPictureBox.MouseMove
        Try
            ' Only a left-button drag moves the panel.
            If (e.Button = Windows.Forms.MouseButtons.Left) Then
                Dim tempPosition As Point
                Dim left As Integer, top As Integer
                Dim tempLabel As Label, tempPicBox As PictureBox
                Const tempBoundaryValue As Integer = 300
                ' The new panel location is the screen mouse position shifted by the offset in
                ' myCurrentPoint.
                tempPosition = Control.MousePosition
                tempPosition.Offset(myCurrentPoint.X, myCurrentPoint.Y)
                ' A drag on the picture box moves its parent, which CType requires to be a Panel
                ' or it throws into the handler; a drag on the panel moves the panel itself. Both
                ' are kept in fields for the next event.
                If (TypeOf d Is PictureBox) Then
                    myPmTempPicBox = CType(d, PictureBox)
                    myPmTempParentPanel = CType(myPmTempPicBox.Parent, Panel)
                ElseIf (TypeOf d Is Panel) Then
                    myPmTempParentPanel = CType(d, Panel)
                End If
                ' This test is also False when no panel has been found yet, because TypeOf on
                ' Nothing is False.
                If (TypeOf myPmTempParentPanel Is Panel) Then
                    myPmTempParentPanel.Location = tempPosition
                    ' Update repaints at once so the panel keeps up with the mouse during the
                    ' drag.
                    myPmTempParentPanel.Update()
                    tempPicBox = btnPictureBox
                    tempPicBox.Left = myPmTempParentPanel.Left + myPmTempParentPanel.Width - 13
                    tempPicBox.Top = myPmTempParentPanel.Top - 32
                    tempPicBox = Nothing
                    '将Label放置在图片中间
                    tempLabel = lblBiLiText
                    ' Recomputes the label offset with the same 300 px cap used in ShowPhotoImg
                    ' and SetPicBoxShow; the label text is left unchanged.
                    left = Int((myPanel.Width - tempLabel.Width) / 2)
                    top = Int((myPanel.Height - tempLabel.Height) / 2)
                    If (left > tempBoundaryValue) Then
                        left = tempBoundaryValue
                    End If
                    If (top > tempBoundaryValue) Then
                        top = tempBoundaryValue
                    End If
                    tempLabel.Left = left
                    tempLabel.Top = top
                    tempLabel = Nothing
                End If
            End If
        Catch ex As Exception
            MsgBox("移动图片时出现错误了：" & ex.Message, MsgBoxStyle.Exclamation, "友情提示")
        End Try
    End Sub

    '返回上层窗体
    Private Sub cmClose_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles btnPictureBox.Click, cmClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox("友情提示：" & ex.Message, MsgBoxStyle.Exclamation, "友情提示")
        End Try
    End Sub

    Private Sub cmSuoFang_1_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles cmSuoFang_1.Click
        ' Each of the seven scale items passes its fixed factor, from 0.5 up to the 8 limit, and
        ' SetPicBoxShow then checks the matching item.
        ckCurrentBiLiText(0.5)
    End Sub

    Private Sub cmSuoFang_2_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles cmSuoFang_2.Click
        ckCurrentBiLiText(0.8)
    End Sub

    Private Sub cmSuoFang_3_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles cmSuoFang_3.Click
        ckCurrentBiLiText(1)
    End Sub

    Private Sub cmSuoFang_4_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles cmSuoFang_4.Click
        ckCurrentBiLiText(1.5)
    End Sub

    Private Sub cmSuoFang_5_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles cmSuoFang_5.Click
        ckCurrentBiLiText(2)
    End Sub

    Private Sub cmSuoFang_6_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles cmSuoFang_6.Click
        ckCurrentBiLiText(4)
    End Sub

    Private Sub cmSuoFang_7_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles cmSuoFang_7.Click
        ckCurrentBiLiText(8)
    End Sub

    '另存为
    Private Sub cmSaveAs_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles cmSaveAs.Click
        Try
            ' Saves the image currently in the picture box, which includes any rotation but not
            ' the zoom.
            Dim myPic As Image = myPictureBox.Image
            If (myPic Is Nothing) Then Exit Sub
            Dim myFiles As String, myMCstr As String
            Dim mySjType As Imaging.ImageFormat
            Dim mySaveDialog As SaveFileDialog
            mySaveDialog = myImgSaveFileDialog
            mySaveDialog.FileName = ""
            mySaveDialog.Title = "图片另存为"
            mySaveDialog.Filter = "JPG文件(*.jpg)|*.jpg|PNG文件(*.png)|*.png|GIF文件(*.gif)|*.gif|BMP文件(*.bmp)|*.bmp"
            If (mySaveDialog.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                ' The file is written only when myClientBaseClass.FileIsExist returns False for
                ' the chosen name; otherwise nothing is saved and no message is shown.
                If (Not myClientBaseClass.FileIsExist(mySaveDialog.FileName)) Then
                    '用户选择的图片存储路径
                    myFiles = mySaveDialog.FileName.ToString
                    ' The extension runs from the last dot; a name with no dot makes Substring(-1)
                    ' throw into the handler below.
                    myMCstr = myFiles.Substring(myFiles.LastIndexOf("."))
                    mySjType = Imaging.ImageFormat.Jpeg
                    myMCstr = myFiles.Substring(myFiles.LastIndexOf("."))
                    ' Matching is case-sensitive, so an extension such as ".PNG" or any unlisted
                    ' one keeps the JPEG default set above.
                    Select Case (myMCstr)
                        Case ".png"
                            mySjType = Imaging.ImageFormat.Png
                        Case ".jpg"
                            mySjType = Imaging.ImageFormat.Jpeg
                        Case ".gif"
                            mySjType = Imaging.ImageFormat.Gif
                        Case ".bmp"
                            mySjType = Imaging.ImageFormat.Bmp
                    End Select
                    myPic.Save(myFiles, mySjType)
                    MsgBox("图片保存成功！", MsgBoxStyle.Exclamation, "友情提示")
                End If
            End If
            mySaveDialog = Nothing
        Catch ex As Exception
            MsgBox("持久化保存图片到硬件的时候报错：" & ex.Message, MsgBoxStyle.Exclamation, "友情提示")
        End Try
    End Sub

    '旋转
    Private Sub cmRotate_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles cmRotate.Click
        Try
            Dim currentImage As Image, nowImgPieleft As Integer, nowdegree As Integer, nowImgPieTop As Integer
            Dim ctrlPanel As Panel
            Dim myPicBox As PictureBox
            ' The count runs 1 to 4 and is reset to 0 before the fifth click increments it.
            If (myMoveImageCount > 3) Then
                myMoveImageCount = 0  '控制每旋转4次就从0开始
            End If
            currentImage = myPictureBox.Image
            ' Each click turns the image a further 90 degrees, which GDI+ draws clockwise on
            ' screen because its y axis points down.
            nowdegree = 90
            currentImage = Rotate(currentImage, nowdegree)
            If (currentImage Is Nothing) Then Exit Sub
            ' The rotated bitmap replaces the shown image, so later saves and rotations work on
            ' the turned version.
            myPictureBox.Image = currentImage
            currentImage = myPictureBox.Image
            ' The panel is resized here without SetPicBoxShow, so the pixel floors and label
            ' update do not run: an 800 by 600 image at 0.5 becomes 600 by 800 and the panel
            ' becomes 300 by 400.
            nowImgPieleft = Int(currentImage.Width * myKeepBiLiText)
            nowImgPieTop = Int(currentImage.Height * myKeepBiLiText)
            ctrlPanel = myPanel
            ctrlPanel.Width = nowImgPieleft
            ctrlPanel.Height = nowImgPieTop
            ctrlPanel = Nothing
            myPicBox = btnPictureBox
            myPicBox.Left = myPanel.Left + myPanel.Width - 13
            myPicBox.Top = myPanel.Top - 32
            myPicBox.Visible = True
            myPicBox = Nothing
            myMoveImageCount += 1
        Catch ex As Exception
            MsgBox("旋转图片的时候出错：" & ex.Message, MsgBoxStyle.Exclamation, "友情提示")
        End Try
    End Sub
End Class
