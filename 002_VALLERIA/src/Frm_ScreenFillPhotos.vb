''' <summary>
''' Lets the user pick a photo folder, then scatters up to 50 of its images over a maximized,
''' transparent form as draggable panels. Each panel shows the photo as a stretched background under
''' a picture box that holds an overlay image chosen at random from Frm_ScreenAlbumManagement. Load
''' calls screenFillPhotos once. The mouse handlers record the panel last touched in
''' u_PictureBoxOrPanel, and the hide, big-image and restore menu actions act on that shared field.
''' The overlay images must be loaded by getImgBianData before the panels are built, and
''' disposeImgBianData releases them when the form closes.
''' </summary>
Public Class Frm_ScreenFillPhotos

    ''' <summary>
    ''' Offset added to the cursor's screen position in movePanel_MouseMove to place the dragged
    ''' panel. It must hold the distance from the cursor to the panel's corner, or the corner will
    ''' not stay where the panel was grabbed.
    ''' </summary>
    Private mouse_lastPoint As Point
    ''' <summary>
    ''' Panel last hit by a mouse event, shared by the drag, hide and big-image actions. It is
    ''' Nothing until the first mouse event on a photo, and until then those actions skip the panel
    ''' step.
    ''' </summary>
    Private u_PictureBoxOrPanel As System.Windows.Forms.Panel
    Private u_PictureBox As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Topmost flag applied through both Me.TopMost and publicWinAPI.SetFormTopmost. It starts
    ''' False on load and the cmShowTopMost menu item flips it.
    ''' </summary>
    Private bool_ForwardTop As Boolean

    ''' <summary>
    ''' Runs once from Load and uses GoTo labels as a retry loop. Every validation failure returns
    ''' to the folder dialog. Only cancelling the dialog or answering No to the final confirmation
    ''' leaves without building panels.
    ''' </summary>
    Private Sub screenFillPhotos()
        Try
            '========================开始====================
            Dim panel_width As Integer = 280
            Dim panel_height As Integer = 226
            Dim tmpArr() As Object
            Dim tmpName As String = ""
            Dim tmpDBName As String = "AlbumList.mdb"
            Dim tmpStrParam As String = publicDBAccess.GetInfo("RecordAlbumDBName", "VarValue", "VarName", tmpDBName)
            If Not publicStr.IsEmptyStr(tmpStrParam) Then
                ' The stored value has the form name,folder, as written near the end of this
                ' method, so index 1 is the folder. For example, "RecordAlbumDBName,<folder>,"
                ' splits into three parts with the folder second.
                tmpArr = Split(tmpStrParam, ",")
                tmpName = tmpArr(1)
            End If
            If Not publicStr.IsEmptyStr(tmpName) Then
                ' Yes skips the folder dialog and validates the saved folder directly; No falls
                ' through to the dialog.
                If MsgBox("图片相册设置不存在，或者没有图片，是否继续?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "提示") = MsgBoxResult.Yes Then
                    GoTo label_checkFileDir
                End If
            End If
label_getFileDir:
            With fbdBackup
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    tmpName = .SelectedPath
                Else
                    If Me.Visible Then Me.Close()
                    Exit Sub
                End If
                ' Returns without building panels if the form is no longer visible.
                If Not Me.Visible Then Exit Sub
            End With
label_checkFileDir:
            ' An empty or missing folder path sends the user back to the dialog instead of
            ' failing.
            If publicStr.IsEmptyStr(tmpName) Then
                MsgBox("录制相册音频图片失败，不存在相册音频图片文件夹路径！", MsgBoxStyle.Exclamation, "提示")
                GoTo label_getFileDir
            End If
            If Not System.IO.Directory.Exists(tmpName) Then
                MsgBox("录制相册音频图片失败，不存在相册音频图片文件夹路径！", MsgBoxStyle.Exclamation, "提示")
                GoTo label_getFileDir
            End If


            Dim ListArr As Object
            ' ListArr is read from index 1 to UBound. In each row, element 8 is loaded as the
            ' image file and element 9 is compared with the extension list.
            ListArr = publicCString.getStrFileList(tmpName)
            If Not IsArray(ListArr) Then
                MsgBox("录制相册音频图片失败，相册音频图片文件夹下没有音频图片文件！", MsgBoxStyle.Exclamation, "提示")
                GoTo label_getFileDir
            End If
            ' The loops run from 1 to UBound, so UBound is the number of rows used, and 0 means
            ' there is nothing to show.
            Dim allPhotoLen As Integer = UBound(ListArr)
            If allPhotoLen <= 0 Then
                MsgBox("录制相册音频图片失败，相册音频图片文件夹下没有音频图片文件！", MsgBoxStyle.Exclamation, "提示")
                GoTo label_getFileDir
            End If
            ' There are two caps: more than 80 rows of any kind, or (below) more than 50 matching
            ' images. Either one sends the user back to pick another folder.
            If allPhotoLen > 80 Then
                MsgBox("录制相册音频图片失败，图片张数太多《" & allPhotoLen & "》张！", MsgBoxStyle.Exclamation, "提示")
                GoTo label_getFileDir
            End If

            Dim tmpNum As Integer = 0
            Dim i As Integer = 0
            Dim tmpVal As Object
            ' This first pass only counts the rows whose element 9, with ".ib2" removed and
            ' lowercased, appears in tmpImgExtData. tmpNum drives the limits and the progress
            ' counter.
            For m = 1 To allPhotoLen
                tmpVal = ListArr(m)(9)
                tmpVal = Replace(tmpVal, ".ib2", "")
                Dim arrTmp() As Object = Frm_ScreenAlbumManagement.tmpImgExtData
                Dim tmpIndex As Integer = Array.IndexOf(arrTmp, LCase(tmpVal))
                If tmpIndex >= 0 Then
                    tmpNum += 1
                End If
            Next m
            If tmpNum <= 0 Then
                MsgBox("没有找到图片文件，录制相册音频图片失败！", MsgBoxStyle.Exclamation, "提示")
                GoTo label_getFileDir
            End If

            If tmpNum > 50 Then
                MsgBox("录制相册音频图片失败，图片张数太多《" & tmpNum & ">50》张！！", MsgBoxStyle.Exclamation, "提示")
                GoTo label_getFileDir
            End If

            ' Only No aborts; Yes continues to save the folder and build the panels.
            Select Case MsgBox("您确定随机生成提问" & allPhotoLen & "张图片中的随机抽取的图片《" & tmpNum & "》张作为开课画面？" & vbCrLf & "要删除操作吗？", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "提示")
                Case MsgBoxResult.No
                    If Me.Visible Then Me.Close()
                    Return
            End Select
            ' Saves the folder as "RecordAlbumDBName,<folder>," so that on the next run the split
            ' at the top finds it at index 1.
            tmpDBName = "RecordAlbumDBName"
            Dim appValue As String = tmpDBName & ","
            appValue = appValue & tmpName & ","
            publicDBAccess.Save_Data("RecordAlbumDB", "VarValue", "VarName", appValue, tmpDBName, "BackupRestoreDirName", "RestoreBackupDirData", False)
            ' Must run before the loop, because each panel draws its overlay from imgBianData,
            ' which FormClosed disposes again.
            Frm_ScreenAlbumManagement.getImgBianData()
            Me.WindowState = FormWindowState.Maximized
            With lbl_CurrPhotoNum
                .Text = ""
                ' Centres a 440-pixel-wide counter near the bottom of the screen. On a 1920x1080
                ' screen, Left = (1920-440)/2 = 740 and Top = 1080-60 = 1020.
                .Left = Int((My.Computer.Screen.Bounds.Width - 440) / 2)
                .Top = Int(My.Computer.Screen.Bounds.Height - 45 - 15)
                .Visible = True
            End With
            publicWinAPI.SetFormTopmost(Me, bool_ForwardTop)
            ' Ranges for the random positions, so each 280x226 panel fits inside the maximized
            ' form. For example, a 1920-wide form gives a Left between 0 and 1640.
            Dim showCurrWidthWidth As Integer = Me.Width - panel_width
            Dim showCurrWidthHeight As Integer = Me.Height - panel_height
            ' Seeds Rnd from the timer so the layout and the overlays differ between runs.
            Randomize()
            Dim prtScreen8 As System.Drawing.Bitmap
            ' This second pass repeats the same extension test and builds one panel per matching
            ' row, so i ends equal to tmpNum.
            For m = 1 To allPhotoLen
                tmpVal = ListArr(m)(9)
                tmpVal = Replace(tmpVal, ".ib2", "")
                Dim arrTmp() As Object = Frm_ScreenAlbumManagement.tmpImgExtData
                Dim tmpIndex As Integer = Array.IndexOf(arrTmp, LCase(tmpVal))
                If tmpIndex = -1 Then
                    GoTo continue_1
                End If
                ' The photo becomes the panel's stretched background, and ShowBigImageClick later
                ' reads it back from BackgroundImage.
                prtScreen8 = System.Drawing.Bitmap.FromFile(ListArr(m)(8))

                Dim panelstart As New Panel
                Dim pictureStart As New PictureBox
                Dim prtImage As System.Drawing.Bitmap
                With Frm_ScreenAlbumManagement
                    ' Picks a random overlay. Rnd is in [0,1), so UBound*Rnd rounded gives an
                    ' index from 0 to UBound. With UBound 4 and Rnd 0.9, 3.6 rounds to index 4.
                    prtImage = .imgBianData(Math.Round(UBound(.imgBianData) * Rnd()))
                End With

                With pictureStart
                    .Parent = panelstart
                    .Dock = System.Windows.Forms.DockStyle.Fill
                    .BackColor = Color.Transparent
                    .Image = prtImage
                    ' The panel and its picture box share the name mPhotoshow<m>. The handler
                    ' binding and restoreAllHidePanel find them by this prefix.
                    .Name = "mPhotoshow" & m
                    .Visible = True
                End With
                With panelstart
                    .Width = panel_width
                    .Height = panel_height
                    .Left = Math.Round(showCurrWidthWidth * Rnd())
                    .Top = Math.Round(showCurrWidthHeight * Rnd())
                    .BackColor = Color.Transparent
                    .BackgroundImage = prtScreen8
                    .BackgroundImageLayout = ImageLayout.Stretch
                    .Name = "mPhotoshow" & m
                    .Visible = True
                End With
                ' The form now owns these controls, so clearing the local references below does
                ' not remove them.
                Me.Controls.Add(panelstart)
                panelstart.Controls.Add(pictureStart)
                panelstart.BringToFront()
                ' Both parts get cmMenu, so a right-click anywhere on a photo opens the same menu.
                panelstart.ContextMenuStrip = cmMenu

                pictureStart.ContextMenuStrip = cmMenu
                panelstart.Update()
                pictureStart.Update()
                pictureStart = Nothing
                panelstart = Nothing
                With lbl_CurrPhotoNum
                    i += 1
                    .BringToFront()
                    ' Shows progress as i of tmpNum, for example 3 of 12.
                    .Text = "当前第" & i & "/" & tmpNum & "张"
                    .Update()
                End With
                publicWinAPI.SetFormTopmost(Me, bool_ForwardTop)
                ' Update plus a 5 ms pause lets each panel and the counter repaint as it is added,
                ' because this loop runs on the UI thread inside Load.
                System.Threading.Thread.Sleep(5)
continue_1:
            Next m
            '绑定鼠标事件
            Dim ctl As Control
            ' Handlers are attached once all panels exist. Both the panel and its inner picture
            ' box get them, so a drag started on the overlay still moves the panel.
            For Each ctl In Me.Controls
                If TypeOf ctl Is Panel And InStr(ctl.Name, "mPhotoshow") > 0 Then
                    AddHandler ctl.MouseDown, AddressOf movePanel_MouseDown
                    AddHandler ctl.MouseMove, AddressOf movePanel_MouseMove
                    AddHandler ctl.MouseUp, AddressOf movePanel_MouseUp
                    AddHandler ctl.MouseDoubleClick, AddressOf Me.movePanel_MouseDoubleClick
                    For Each c As Control In ctl.Controls
                        If TypeOf c Is PictureBox And InStr(c.Name, "mPhotoshow") > 0 Then
                            AddHandler c.MouseDown, AddressOf movePanel_MouseDown
                            AddHandler c.MouseMove, AddressOf movePanel_MouseMove
                            AddHandler c.MouseUp, AddressOf movePanel_MouseUp
                            AddHandler c.MouseDoubleClick, AddressOf Me.movePanel_MouseDoubleClick
                        End If
                    Next c
                End If
            Next ctl
            ' Hiding the counter also matters for menuCloseWin, which closes the form only when no
            ' control in Me.Controls is visible.
            lbl_CurrPhotoNum.Visible = False
            Me.Update()
            publicMemory.FlushMemory()
        Catch ex As Exception
            MsgBox("录制相册音频图片出来时出错，原因:" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' While the left button is held, places the panel at the cursor's screen position plus
    ''' mouse_lastPoint. A picture box sender resolves to its parent panel, so both kinds of sender
    ''' move the same panel.
    ''' </summary>
    Protected Sub movePanel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim monitorWorkspace As Point
        If e.Button = MouseButtons.Left Then
            monitorWorkspace = MousePosition
            monitorWorkspace.Offset(mouse_lastPoint.X, mouse_lastPoint.Y)
            If TypeOf sender Is System.Windows.Forms.PictureBox Then
                u_PictureBox = sender
                u_PictureBoxOrPanel = u_PictureBox.Parent
            ElseIf TypeOf sender Is System.Windows.Forms.Panel Then
                u_PictureBoxOrPanel = sender
            End If
            If TypeOf u_PictureBoxOrPanel Is Panel Then
                u_PictureBoxOrPanel.Location = monitorWorkspace
                u_PictureBoxOrPanel.Update()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only records the released panel in u_PictureBoxOrPanel and repaints; that recorded panel is
    ''' the one the menu actions use next.
    ''' </summary>
    Private Sub movePanel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            If TypeOf sender Is System.Windows.Forms.PictureBox Then
                u_PictureBox = sender
                u_PictureBoxOrPanel = u_PictureBox.Parent
            ElseIf TypeOf sender Is System.Windows.Forms.Panel Then
                u_PictureBoxOrPanel = sender
            End If
            If TypeOf u_PictureBoxOrPanel Is System.Windows.Forms.Panel Then
                Me.Update()
            End If
        Catch ex As Exception
            MsgBox("拖动移动时，出错原因:" & ex.Message, Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the big image of the panel most recently recorded by the mouse handlers.
    ''' </summary>
    Protected Sub movePanel_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ShowBigImageClick()
    End Sub

    '====还原隐藏面板
    Public Sub restoreAllHidePanel()
        Try
            Dim ctl As Control
            ' Re-shows every hidden mPhotoshow panel and repaints after each one; panels that are
            ' already visible are left untouched.
            For Each ctl In Me.Controls
                Dim ret As Boolean = (TypeOf ctl Is Panel And InStr(ctl.Name, "mPhotoshow") > 0)
                If ret Then
                    Dim panel As Control
                    panel = ctl
                    If Not panel.Visible Then
                        panel.Visible = True
                        Me.Update()
                    End If
                    panel = Nothing
                End If
            Next ctl
        Catch ex As Exception
            MsgBox("显示图片时，出错原因:" & ex.Message, Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form only once nothing in Me.Controls is visible, for example after the last
    ''' photo panel has been hidden. The first visible control found stops the check.
    ''' </summary>
    Private Sub menuCloseWin()
        Try
            Dim ctl As Control
            For Each ctl In Me.Controls
                If ctl.Visible Then
                    Exit Sub
                End If
            Next ctl
            Me.Close()
        Catch ex As Exception
            MsgBox("关闭窗体时，出错原因:" & ex.Message, Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    '----显示大图片
    Private Sub ShowBigImageClick()
        Try
            ' Nothing happens until a mouse event has recorded a panel, or when that panel is
            ' hidden.
            Dim tmpBool As Boolean = (TypeOf u_PictureBoxOrPanel Is System.Windows.Forms.Panel)
            If tmpBool Then
                If Not u_PictureBoxOrPanel.Visible Then
                    Exit Sub
                End If
                ' Hands the photo (the panel's background, not the overlay) and the panel itself
                ' to the big-image form. If that form is already open, it refreshes through
                ' ShowPhotoImg instead of being shown again.
                With Frm_ScreenPhotoShowBigImage
                    .myParentForm = Me
                    .myParentObject = u_PictureBoxOrPanel
                    .myPhotoImg = u_PictureBoxOrPanel.BackgroundImage
                    If .Visible Then
                        .ShowPhotoImg()
                    Else
                        .Show()
                    End If
                End With
            End If
        Catch ex As Exception
            MsgBox("显示图片时，出错原因:" & ex.Message, Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub


    Private Sub cmClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Starts non-topmost with the menu check cleared so the toggle and the flag agree, then builds
    ''' all the panels inside the Load event.
    ''' </summary>
    Private Sub Frm_ScreenFillPhotos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            moduleData.Insert(moduleData.Get_module_name(Me.Name), "关闭此图")
            publicWinAPI.setFormTransparent(Me, True)
            bool_ForwardTop = False
            Me.TopMost = bool_ForwardTop
            cmShowTopMost.CheckState = CheckState.Unchecked
            screenFillPhotos()
        Catch ex As Exception
            MsgBox("关闭时，出错原因:" & ex.Message, Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' The sender checks apply only when the sender is a panel or a picture box; otherwise the
    ''' panel last recorded by the mouse handlers is hidden. Hiding the last visible control closes
    ''' the form through menuCloseWin.
    ''' </summary>
    Private Sub cmCloseCurrPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmCloseCurrPhoto.Click
        Try
            If TypeOf sender Is PictureBox Then
                u_PictureBox = sender
                u_PictureBoxOrPanel = u_PictureBox.Parent
            ElseIf TypeOf sender Is Panel Then
                u_PictureBoxOrPanel = sender
            End If
            If TypeOf u_PictureBoxOrPanel Is Panel Then
                u_PictureBoxOrPanel.Visible = False
                Me.Update()
            End If
            menuCloseWin()
        Catch ex As Exception
            MsgBox("关闭此图时，出错原因:" & ex.Message, Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    Private Sub cmRestoreAllPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmRestoreAllPhoto.Click
        restoreAllHidePanel()
    End Sub

    ''' <summary>
    ''' Closes the big-image form first, then flips the check state and bool_ForwardTop together so
    ''' they stay in step.
    ''' </summary>
    Private Sub cmShowTopMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmShowTopMost.Click
        Try
            With Frm_ScreenPhotoShowBigImage
                If .Visible Then
                    .Close()
                End If
            End With
            With cmShowTopMost
                If .CheckState = CheckState.Checked Then
                    .CheckState = CheckState.Unchecked
                    bool_ForwardTop = False
                Else
                    .CheckState = CheckState.Checked
                    bool_ForwardTop = True
                End If
            End With
            Me.TopMost = bool_ForwardTop
        Catch ex As Exception
            MsgBox("置顶窗口时，出错原因:" & ex.Message, Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    Private Sub PictureBox_auto_MouseDown_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmDisplayBigImage.Click
        Call ShowBigImageClick()
    End Sub

    '---关闭时，清空数据
    Private Sub Frm_ScreenFillPhotos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the overlay images loaded by getImgBianData; FormClosing has already closed the
        ' big-image form by this point.
        moduleData.Insert(moduleData.Get_module_name(Me.Name), "关闭")
        Frm_ScreenAlbumManagement.disposeImgBianData()
        publicMemory.FlushMemory()
    End Sub

    ''' <summary>
    ''' Closes the big-image form, which holds this form and one of its panels, before this form
    ''' closes; FormClosed then disposes the overlay data.
    ''' </summary>
    Private Sub Frm_ScreenFillPhotos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        With Frm_ScreenPhotoShowBigImage
            If .Visible Then
                .Close()
            End If
        End With
    End Sub

End Class
