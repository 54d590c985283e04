''' <summary>
''' A floating preview window that shows a photo as its panel background, with an image picked at
''' random from Frm_ScreenAlbumManagement.imgBianData in the picture box on top. The caller sets
''' myPhotoImg, posX, posY and myParentForm before the form loads. Load then sizes and places the
''' window through ShowPhotoImg. Shown closes the window if no photo was set; otherwise it copies
''' the topmost choice from Frm_ScreenPhotoBoardTree. Dragging the picture or panel moves the window
''' through FormDrag, and a double-click or the display button passes the panel photo to
''' Frm_ScreenPhotoShowBigImage.
''' </summary>
Public Class Frm_ScreenPhotoBoardTreeDisplayBigPhoto
    Public myPhotoImg As Bitmap
    Public posX As Integer
    Public posY As Integer
    Public myParentForm As Form
    Private zoomScale As Double

    Public Sub ShowPhotoImg()
        Try
            If myPhotoImg Is Nothing Then
                Exit Sub
            End If
            Dim myWin As Rectangle = My.Computer.Screen.WorkingArea '显示器可显示区域
            Dim w As Integer = myWin.Width
            ' The scale is relative to a 1280-pixel-wide work area. For example, a width of 1920
            ' gives 1.5, which makes the window 420 by 339.
            zoomScale = w / 1280
            If zoomScale <= 0 Then
                zoomScale = 1
            End If

            Randomize()
            Dim k As Integer
            Dim img As Bitmap
            With Frm_ScreenAlbumManagement
                ' Rnd is in [0,1), so after rounding k runs from 0 to UBound inclusive.
                k = CInt(Math.Round(UBound(.imgBianData) * Rnd()))
                img = .imgBianData(k)
            End With

            Dim bigPictureBox As Frm_ScreenPhotoBoardTreeDisplayBigPhoto
            bigPictureBox = Me
            bigPictureBox.Width = CInt(Math.Round(280 * zoomScale))
            bigPictureBox.Height = CInt(Math.Round(226 * zoomScale))
            ' posX and posY are relative to the parent form, so adding its location gives screen
            ' coordinates. The window's right edge then sits 10 pixels left of that point, clamped
            ' so it never starts above or left of 0.
            Dim x As Integer = posX + myParentForm.Location.X - bigPictureBox.Width - 10
            Dim y As Integer = posY + myParentForm.Location.Y
            If x < 0 Then x = 0
            If y < 0 Then y = 0
            bigPictureBox.Location = New Point(x, y)

            ' ShowBigImage later reads the photo back from this panel background.
            bigPictureBox.myPanel.BackgroundImage = myPhotoImg
            bigPictureBox.myPicture.Image = img
            bigPictureBox.Activate()
        Catch ex As Exception
            MsgBox("设置漂浮框背景图片错误: " & ex.Message, vbExclamation, "提示:")
        End Try
    End Sub

    Private Sub ShowBigImage()
        Try
            With Frm_ScreenPhotoShowBigImage
                .myParentForm = Me
                .myParentObject = Me
                .myPhotoImg = myPanel.BackgroundImage
                ' A viewer that is already visible is refreshed in place; otherwise Show opens it.
                If .Visible Then
                    .ShowPhotoImg()
                Else
                    .Show()
                End If
            End With
        Catch ex As Exception
            MsgBox("显示大图片错误: " & ex.Message, vbExclamation, "提示:")
        End Try
    End Sub

    Private Sub Form_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        RunLog.Insert(RunLog.Get_module_name(Me.Name), "窗体加载")
        ShowPhotoImg()
        Moving.setFormTransparent(Me, False)
    End Sub

    Private Sub ApplyTopMostSetting(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        Try
            ' ShowPhotoImg returned early without a photo, so the empty window is closed here.
            If myPhotoImg Is Nothing Then
                Me.Close()
            Else
                With Frm_ScreenPhotoBoardTree
                    Me.TopMost = .isShowFormTopMost
                    Moving.SetFormTopmost(Me, .isShowFormTopMost)
                End With
            End If
        Catch ex As Exception
            MsgBox("设置窗体置顶错误: " & ex.Message, vbExclamation, "提示:")
        End Try
    End Sub

    Private Sub pointBig_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles myPicture.MouseDown, myPanel.MouseDown
        ' Records the grab point that the following MouseMove calls use.
        FormDrag.moveBig_all_point_start(e.X, e.Y)
    End Sub

    Private Sub form_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles myPicture.MouseMove, myPanel.MouseMove
        FormDrag.moveBig_all_point_move(Me, e.Button, e.X, e.Y, True, False)
    End Sub

    Private Sub cmClose_Click(sender As Object, e As System.EventArgs) Handles cmClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox("关闭窗体错误: " & ex.Message, vbExclamation, "提示:")
        End Try
    End Sub

    Private Sub cmDisplayBigImage_Click(sender As Object, e As System.EventArgs) Handles cmDisplayBigImage.Click
        ShowBigImage()
    End Sub

    Private Sub Form_Closed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        RunLog.Insert(RunLog.Get_module_name(Me.Name), "窗体关闭")
    End Sub

    Private Sub picture_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles myPicture.MouseDoubleClick, myPanel.MouseDoubleClick
        ShowBigImage()
    End Sub
End Class
