' Handles the closing sequence and right-click menu of a photo board form, and clicks on its photo
' panels that open an enlarged view in a separate form. FormClosing runs first: it stops the note
' timer, raises four Boolean flags and closes the two popup forms. FormClosed then logs the close,
' releases image data held by the album management form and saves the form's parameters. Each menu
' handler flips its item's check state and mirrors it into a shared flag, and the topmost handler
' also applies that flag to the window. The popups are reached through their default instances, so
' these handlers open and close the same two popup objects.
Partial Public Class Frm_ScreenPhotoBoardTree
    Inherits System.Windows.Forms.Form

    Private Delegate Sub resizeImgCall(ByVal tmpForm As Form) '显示图像调用类型
    Private Delegate Sub fullScreenCall(ByVal tmpForm As Form, ByVal currFrmX As Integer, ByVal currFrmY As Integer) '全屏显示调用类型

    ''' <summary>
    ''' These flags are shared with the rest of the partial class. The closing handler sets all four
    ''' to True. Three of them are also set by the menu toggles below, each to the opposite of its
    ''' item's new check state.
    ''' </summary>
    Private isFormClosing As Boolean
    Dim isFullScreenCurrFrm As Boolean '是否全屏显示
    Private isScreenPhotoPlay As Boolean
    Private isPhotoBoardPlayOver As Boolean


    ''' <summary>
    ''' 窗体关闭时销毁释放所有对象
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Frm_ScreenPhotoBoard_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The timer is stopped before the flags change, so no further tick fires while the form
        ' and its popups are being torn down.
        TmrDisplayNote.Stop()
        isFormClosing = True
        isFullScreenCurrFrm = True
        isScreenPhotoPlay = True
        isPhotoBoardPlayOver = True

        '先关闭弹出显示大图像的窗体
        Dim myScreenPhotoShowBigImage As Frm_ScreenPhotoShowBigImage = Frm_ScreenPhotoShowBigImage
        Dim isVisible As Boolean
        ' A popup is closed only if it is visible. Clearing the local afterwards drops just this
        ' reference, not the default instance.
        isVisible = myScreenPhotoShowBigImage.Visible
        If isVisible = True Then
            myScreenPhotoShowBigImage.Close()
        End If
        myScreenPhotoShowBigImage = Nothing

        ' The enlarged-photo form opened by panel clicks is closed the same way, so no visible
        ' popup remains after this form closes.
        Dim myDisplayBigPhoto As Frm_ScreenPhotoBoardTreeDisplayBigPhoto = Frm_ScreenPhotoBoardTreeDisplayBigPhoto
        isVisible = myDisplayBigPhoto.Visible
        If isVisible = True Then
            myDisplayBigPhoto.Close()
        End If
        myDisplayBigPhoto = Nothing
    End Sub
    ''' <summary>
    ''' 显示大图像
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Pb_PhotoImg_MouseClick(ByVal sender As Object, ByVal e As EventArgs) Handles myPhoto_1.MouseClick, myPhoto_2.MouseClick, myPhoto_3.MouseClick, myPhoto_4.MouseClick, myPhoto_5.MouseClick, myPhoto_6.MouseClick, myPhoto_7.MouseClick, myPhoto_8.MouseClick, myPhoto_9.MouseClick, myPhoto_10.MouseClick, myPhoto_11.MouseClick
        Try
            Dim myDisplayBigPhoto As Frm_ScreenPhotoBoardTreeDisplayBigPhoto = Frm_ScreenPhotoBoardTreeDisplayBigPhoto

            Dim isTmrControl As Boolean
            ' Only Panel senders are handled. Any other sender falls through to the end of the Try
            ' block without showing anything.
            isTmrControl = (TypeOf sender Is Panel)
            If isTmrControl Then
                Dim myScreenPhotoShowBigImage As Frm_ScreenPhotoShowBigImage = Frm_ScreenPhotoShowBigImage
                Dim isFrmVisible As Boolean
                isFrmVisible = myScreenPhotoShowBigImage.Visible
                If isFrmVisible = True Then
                    ' The other popup is closed first, so the two popups are never shown together
                    ' by this click.
                    myScreenPhotoShowBigImage.Close()
                End If
                myScreenPhotoShowBigImage = Nothing

                Dim PbImgControlPhoto As Panel
                PbImgControlPhoto = CType(sender, Panel)
                ' InStr with a binary comparison is case-sensitive and returns a 1-based position,
                ' or 0 if the text is absent. For example, a panel named "PhotoImgSub2" yields 1
                ' and continues, while a name without "PhotoImgSub" yields 0 and returns here.
                isFrmVisible = InStr(PbImgControlPhoto.Name, "PhotoImgSub", CompareMethod.Binary) <= 0
                If isFrmVisible = True Then
                    Return
                End If

                ' The popup receives the panel's location within its container, the panel's
                ' background image and this form as its parent. These are set before the Show or
                ' ShowPhotoImg call below, so that call works with the clicked panel's values.
                myDisplayBigPhoto.posX = PbImgControlPhoto.Location.X
                myDisplayBigPhoto.posY = PbImgControlPhoto.Location.Y
                ' The CType cast throws if the background image is not a Bitmap, and the Catch
                ' below reports that in a message box.
                myDisplayBigPhoto.myPhotoImg = CType(PbImgControlPhoto.BackgroundImage, Bitmap)
                myDisplayBigPhoto.myParentForm = Me
                isFrmVisible = myDisplayBigPhoto.Visible
                ' An already visible popup is refreshed through ShowPhotoImg rather than shown
                ' again, so repeated clicks reuse the same window.
                If isFrmVisible = True Then
                    myDisplayBigPhoto.ShowPhotoImg()
                Else
                    myDisplayBigPhoto.Show()
                End If
            End If
            myDisplayBigPhoto = Nothing

        Catch ex As Exception
            MsgBox("显示大图像错误：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub
    ''' <summary>
    ''' 关闭窗体时，保存该窗体的相关参数，以供下次载入时读取
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Frm_ScreenPhotoBoard_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            ' Runs after FormClosing. It logs the close under this form's module name, releases
            ' image data held by the album management form, hides the photo panel and saves
            ' parameters. An exception stops the remaining steps and is shown in a message box.
            module_name.Insert(module_name.Get_module_name(Name), "关闭窗体！")
            Frm_ScreenAlbumManagement.disposeImgBianData()
            PanelPhotoImg.Visible = False
            setParams()
        Catch ex As Exception
            MsgBox("关闭屏幕大图像错误：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' 窗体点击右键菜单关闭事件
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RightClickMenuItemClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmClose.Click
        ' Close raises FormClosing and FormClosed, so this menu item goes through the same
        ' teardown as any other way of closing the form.
        Close()
    End Sub
    ''' <summary>
    ''' 设置本窗体总处于最上面
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RightClickMenuItemSetCurrFrmTopMost_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmShowTopMost.Click
        Try
            Dim myScreenPhotoShowBigImage As Frm_ScreenPhotoShowBigImage = Frm_ScreenPhotoShowBigImage

            Dim isVisible As Boolean
            ' Both popups are closed before the topmost state changes.
            isVisible = myScreenPhotoShowBigImage.Visible
            If isVisible = True Then
                myScreenPhotoShowBigImage.Close()
            End If
            myScreenPhotoShowBigImage = Nothing

            Dim myDisplayBigPhoto As Frm_ScreenPhotoBoardTreeDisplayBigPhoto = Frm_ScreenPhotoBoardTreeDisplayBigPhoto
            isVisible = myDisplayBigPhoto.Visible
            If isVisible = True Then
                myDisplayBigPhoto.Close()
            End If
            myDisplayBigPhoto = Nothing

            Dim RightClickMenuItemIsChecked As ToolStripMenuItem = RightClickMenuItemSetCurrFrmTopMost
            ' Each click flips the item's check state and stores the new state in
            ' isShowFormTopMost. For example, a checked item becomes unchecked and the flag
            ' becomes False.
            isVisible = RightClickMenuItemIsChecked.CheckState = CheckState.Checked
            If isVisible = True Then
                RightClickMenuItemIsChecked.CheckState = CheckState.Unchecked
                isShowFormTopMost = False
            Else
                RightClickMenuItemIsChecked.CheckState = CheckState.Checked
                isShowFormTopMost = True
            End If
            RightClickMenuItemIsChecked = Nothing

            ' The new flag value is then applied to this window through formTopmostApi.
            formTopmostApi.SetFormTopmost(Me, isShowFormTopMost)

        Catch ex As Exception
            MsgBox("设置本窗体总处于最上面错误：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub
    ''' <summary>
    ''' 全屏显示
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RightClickMenuItemFullScreenCurrFrm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmStartAnimalMove.Click
        Try
            Dim RightClickMenuItemIsChecked As ToolStripMenuItem = RightClickMenuItemFullScreenCurrFrm
            ' Unlike the topmost toggle, here the flag ends opposite to the new check state.
            ' Unchecking sets isFullScreenCurrFrm True, and checking sets it False.
            Dim isChecked As Boolean = RightClickMenuItemIsChecked.CheckState = CheckState.Checked
            If isChecked = True Then
                RightClickMenuItemIsChecked.CheckState = CheckState.Unchecked
                isFullScreenCurrFrm = True
            Else
                RightClickMenuItemIsChecked.CheckState = CheckState.Checked
                isFullScreenCurrFrm = False
            End If
            RightClickMenuItemIsChecked = Nothing

        Catch ex As Exception
            MsgBox("全屏显示错误：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub
    ''' <summary>
    ''' 重复窗体切换事件
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RightClickMenuItemPlaySwitch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmStartFloatXiaoShiJianImage.Click
        Try
            Dim RightClickMenuItemIsChecked As ToolStripMenuItem = RightClickMenuItemPlaySwitch
            Dim isChecked As Boolean = RightClickMenuItemIsChecked.CheckState = CheckState.Checked
            If isChecked = True Then
                RightClickMenuItemIsChecked.CheckState = CheckState.Unchecked
                ' Same inverted mapping: unchecking the item sets isScreenPhotoPlay True, and
                ' checking it sets the flag False.
                isScreenPhotoPlay = True
            Else
                RightClickMenuItemIsChecked.CheckState = CheckState.Checked
                isScreenPhotoPlay = False
            End If
            RightClickMenuItemIsChecked = Nothing

        Catch ex As Exception
            MsgBox("重复窗体切换事件错误：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub
    ''' <summary>
    ''' 设置处于不停止切换的状态
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RightClickMenuItemDisplayNotePlaySwitch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmStartFloatHeart.Click
        Try
            Dim RightClickMenuItemIsChecked As ToolStripMenuItem = RightClickMenuItemDisplayNotePlaySwitch
            Dim isChecked As Boolean = RightClickMenuItemIsChecked.CheckState = CheckState.Checked
            If isChecked = True Then
                RightClickMenuItemIsChecked.CheckState = CheckState.Unchecked
                ' Unchecking sets isPhotoBoardPlayOver True, the same value the closing handler
                ' assigns, while checking sets it False.
                isPhotoBoardPlayOver = True
            Else
                RightClickMenuItemIsChecked.CheckState = CheckState.Checked
                isPhotoBoardPlayOver = False
            End If
            RightClickMenuItemIsChecked = Nothing
        Catch ex As Exception
            MsgBox("设置处于不停止切换错误：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub
End Class
