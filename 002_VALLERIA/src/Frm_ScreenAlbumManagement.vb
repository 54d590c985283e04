Option Strict Off
Option Explicit On
Imports System.IO

Partial Public Class Frm_ScreenAlbumManagement

    ''' <summary>
    ''' Full-screen photo album form. The designer sets TransparencyKey equal to BackColor
    ''' (WhiteSmoke), so the form background and every control with a transparent background are
    ''' see-through, and only photos, frames and titles show. Each photo slot is an outer panel
    ''' holding a title label and a photo panel, and the photo panel holds a picture box. The slot
    ''' controls are found again by their names.
    ''' </summary>
    Private currPanel As Panel
    Private currPictureBox As PictureBox '当前位于哪个图片控件上面
    Private currPhotoIndex As Integer   '当前是第几张图
    Private pagePhotoCount As Integer   '每页生命照数量
    Private currPageIndex As Integer   '当前第几页
    Private totalPageCount As Integer   '总共有多少页
    Private photoWidth As Integer   '写真的宽度
    Private photoHeight As Integer   '写真的高度
    Private isFirstRefresh As Boolean   '是否是第一次刷新当前页的生命照
    Private isTopMost As Boolean   '生命照是否处于置顶状态
    Public imgBianData() As System.Drawing.Bitmap   '所有装饰照片的图片资源
    Public tmpImgExtData() As Object    '所有临时照片的后缀名
    Private tmpImgData() As Bitmap     '所有临时照片的Image数组

    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。 
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        ReDim imgBianData(53)
        tmpImgExtData = New Object() {"jpg", "jpeg", "bmp", "gif", "png", "JPG", "JPEG", "BMP", "GIF", "PNG"}
        photoWidth = 160
        photoHeight = 200

    End Sub

    ''' <summary>
    ''' Only the references are dropped. If the array was never dimensioned, UBound raises and the
    ''' warning box appears.
    ''' </summary>
    Public Sub disposeImgBianData()
        Dim i As Integer
        Try
            For i = 0 To UBound(imgBianData)
                imgBianData(i) = Nothing
            Next i
        Catch ex As Exception
            MsgBox("生命照管理过程中发生错误:" & ex.Message, MsgBoxStyle.Exclamation, "警告.")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Fills indices 0 to 53, so imgBianData must already be dimensioned with an upper bound of at
    ''' least 53.
    ''' </summary>
    Public Sub getImgBianData()
        imgBianData(0) = My.Resources.PhotoBian_01
        imgBianData(1) = My.Resources.PhotoBian_02
        imgBianData(2) = My.Resources.PhotoBian_03
        imgBianData(3) = My.Resources.PhotoBian_04
        imgBianData(4) = My.Resources.PhotoBian_05
        imgBianData(5) = My.Resources.PhotoBian_06
        imgBianData(6) = My.Resources.PhotoBian_07
        imgBianData(7) = My.Resources.PhotoBian_08
        imgBianData(8) = My.Resources.PhotoBian_09
        imgBianData(9) = My.Resources.PhotoBian_10
        imgBianData(10) = My.Resources.PhotoBian_11
        imgBianData(11) = My.Resources.PhotoBian_12
        imgBianData(12) = My.Resources.PhotoBian_13
        imgBianData(13) = My.Resources.PhotoBian_14
        imgBianData(14) = My.Resources.PhotoBian_15
        imgBianData(15) = My.Resources.PhotoBian_16
        imgBianData(16) = My.Resources.PhotoBian_17
        imgBianData(17) = My.Resources.PhotoBian_18
        imgBianData(18) = My.Resources.PhotoBian_19
        imgBianData(19) = My.Resources.PhotoBian_20
        imgBianData(20) = My.Resources.PhotoBian_21
        imgBianData(21) = My.Resources.PhotoBian_22
        imgBianData(22) = My.Resources.PhotoBian_23
        imgBianData(23) = My.Resources.PhotoBian_24
        imgBianData(24) = My.Resources.PhotoBian_25
        imgBianData(25) = My.Resources.PhotoBian_26
        imgBianData(26) = My.Resources.PhotoBian_27
        imgBianData(27) = My.Resources.PhotoBian_28
        imgBianData(28) = My.Resources.PhotoBian_29
        imgBianData(29) = My.Resources.PhotoBian_30
        imgBianData(30) = My.Resources.PhotoBian_31
        imgBianData(31) = My.Resources.PhotoBian_32
        imgBianData(32) = My.Resources.PhotoBian_33
        imgBianData(33) = My.Resources.PhotoBian_34
        imgBianData(34) = My.Resources.PhotoBian_35
        imgBianData(35) = My.Resources.PhotoBian_36
        imgBianData(36) = My.Resources.PhotoBian_37
        imgBianData(37) = My.Resources.PhotoBian_38
        imgBianData(38) = My.Resources.PhotoBian_39
        imgBianData(39) = My.Resources.PhotoBian_40
        imgBianData(40) = My.Resources.PhotoBian_41
        imgBianData(41) = My.Resources.PhotoBian_42
        imgBianData(42) = My.Resources.PhotoBian_43
        imgBianData(43) = My.Resources.PhotoBian_44
        imgBianData(44) = My.Resources.PhotoBian_45
        imgBianData(45) = My.Resources.PhotoBian_46
        imgBianData(46) = My.Resources.PhotoBian_47
        imgBianData(47) = My.Resources.PhotoBian_48
        imgBianData(48) = My.Resources.PhotoBian_49
        imgBianData(49) = My.Resources.PhotoBian_50
        imgBianData(50) = My.Resources.PhotoBian_51
        imgBianData(51) = My.Resources.PhotoBian_52
        imgBianData(52) = My.Resources.PhotoBian_53
        imgBianData(53) = My.Resources.PhotoBian_54

    End Sub

    Private mouseOffset As Point
    Private Sub OpenTmpPhotoAlbum()
        '打开某个生命照片
        '首先要构建临时目录
        Dim tmpPhotoDir As String, i As Integer, iniItemName As String
        Dim iniDefaultName As String, iniValues() As Object, iniValue As String, saveValue As String
        Dim isRandomLayout As Boolean
        Try
            tmpPhotoDir = ""
            iniDefaultName = "临时照片位置"
            iniValue = INIFile.GetInfo("PersonExamount", "LinShiZhaoPianPath", "LinShiZhaoPianPath|请放入存放业务员照片的临时目录", iniDefaultName)
            If Not MyClass1.CheckNull(iniValue) Then
                ' The stored value has the layout "name|folder|", the same layout written when the
                ' folder is saved, so element 1 is the folder.
                iniValues = Split(iniValue, "|")
                tmpPhotoDir = iniValues(1)
            End If
            If Not MyClass1.CheckNull(tmpPhotoDir) Then
                ' Answering No keeps the stored folder and goes straight to validating
                ' tmpPhotoDir. Answering Yes (set one now) falls into the dialog below.
                If MsgBox(
                  "没有发现临时目录,是否立即设置？" &
                  vbCrLf &
                  "注意,没有临时目录将不能导出备份文件！",
                   MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo,
                   "设定临时照片目录") = MsgBoxResult.No Then
                    GoTo CHECK_TMPPHOTO_DIR
                End If
            End If

GOT_SET_TMPPHOTO_DIR:
            ' Every validation failure below jumps back here. This loop only ends once a usable
            ' folder is chosen or the dialog is cancelled.
            With fbdBackup
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    tmpPhotoDir = .SelectedPath
                Else
                    If Me.Visible Then
                        Me.Close()
                    End If
                    Exit Sub
                End If
                ' Stops without loading when the form is no longer visible after the dialog.
                If Not Me.Visible Then
                    Exit Sub
                End If
            End With

CHECK_TMPPHOTO_DIR:
            If MyClass1.CheckNull(tmpPhotoDir) Then
                MsgBox("没有设定临时照片目录，无法进行管理.",
                        MsgBoxStyle.Exclamation,
                        "警告.")
                GoTo GOT_SET_TMPPHOTO_DIR
            End If

            If Not Directory.Exists(tmpPhotoDir) Then
                MsgBox("找不到指定目录，无法使用该目录进行照片管理.",
                   MsgBoxStyle.Exclamation,
                   "警告.")
                GoTo GOT_SET_TMPPHOTO_DIR
            End If

            Dim fileList As Object, fileCount As Integer
            Dim fileExt As Object, photoCount As Integer
            fileList = tiqu_mod.getStrFileList(tmpPhotoDir)
            If Not IsArray(fileList) Then
                MsgBox("错误的照片目录;",
                        MsgBoxStyle.Exclamation,
                        "警告.")
                GoTo GOT_SET_TMPPHOTO_DIR
            Else
                '搜索照片数量
                fileCount = UBound(fileList)
                If fileCount <= 0 Then
                    MsgBox("没有发现任何有效的照片;",
                           MsgBoxStyle.Exclamation,
                           "警告.")
                    GoTo GOT_SET_TMPPHOTO_DIR
                ElseIf fileCount > 80 Then
                    MsgBox("发现" & fileCount & "张照片，超过" & _
                           "限制(80),无法放入电子相册;",
                           MsgBoxStyle.Exclamation,
                           "警告.")
                    GoTo GOT_SET_TMPPHOTO_DIR
                Else
                    photoCount = 0
                    For i = 1 To fileCount
                        fileExt = fileList(i)(9)
                        fileExt = Replace(fileExt, "", "", 1, -1, CompareMethod.Binary)
                        ' Array.IndexOf compares with Equals, so tmpImgExtData must hold
                        ' upper-case extension strings. It must also be filled before the form
                        ' loads.
                        If Array.IndexOf(tmpImgExtData, UCase(fileExt)) >= 0 Then
                            photoCount = photoCount + 1
                        End If
                    Next
                    If photoCount <= 0 Then
                        MsgBox("没有有效的照片可以导入;",
                               MsgBoxStyle.Exclamation,
                               "警告.")
                        GoTo GOT_SET_TMPPHOTO_DIR
                    ElseIf photoCount > 50 Then
                        MsgBox("找到" & photoCount & "张照片，超" & _
                               "过限制(50),无法放入电子相册;",
                               MsgBoxStyle.Exclamation,
                               "警告.")
                        GoTo GOT_SET_TMPPHOTO_DIR
                    Else
                        '提示是否导入
                        If MsgBox("共找到" & fileCount & "张照片，" & vbCrLf & _
                                  "是否将其中" & photoCount & "张加入电子相册?", _
                                  MsgBoxStyle.Exclamation + _
                                  MsgBoxStyle.YesNo, _
                                  "询问.") = MsgBoxResult.No Then
                            '询问是否继续导入
                            '关闭照片管理窗口
                            If Me.Visible Then
                                Me.Close()
                            End If
                            Exit Sub
                        End If
                    End If

                End If
            End If

            iniItemName = "临时照片位置"
            saveValue = iniItemName & "|"

            saveValue = saveValue & tmpPhotoDir & "|"
            ' The folder is saved only after the user accepts the import, in the same
            ' "name|folder|" layout that is read back at the top of this method.
            INIFile.Save_Data("PersonExamount", "LinShiZhaoPianPath",
                              "LinShiZhaoPianPath|请放入存放业务员照片的临时目录", saveValue, iniItemName,
                              "0", "50", False)

            isRandomLayout = False
            '读取需要装饰的照片资源
            getImgBianData()

            ' The designer starts the form minimized at 1% opacity. It only becomes full-screen
            ' once a folder has been accepted.
            WindowState = FormWindowState.Maximized

            ' Every entry is read; the photos fill the slots in their order.
            ReDim tmpImgData(photoCount - 1)
            Dim screenWidth As Integer, screenHeight As Integer
            Dim spaceWidth As Integer

            screenWidth = My.Computer.Screen.WorkingArea.Width
            screenHeight = My.Computer.Screen.WorkingArea.Height

            With picPreviewPhotoPage
                .Left = 60
                .Top = screenHeight - .Height
            End With

            With picNextPhotoPage
                .Left = screenWidth - .Width - 60
                .Top = screenHeight - .Height
            End With


            With lbl_CurrPhotoNum
                .Text = ""
                ' Centres the 544-pixel-wide label between the two page buttons. On a
                ' 1920-pixel-wide area the next button sits at 1770, spaceWidth = 1770-60-90-544 =
                ' 1076, and the label left is 150+538 = 688.
                spaceWidth = picNextPhotoPage.Left - picPreviewPhotoPage.Left
                spaceWidth = spaceWidth - picPreviewPhotoPage.Width
                spaceWidth = spaceWidth - 544
                .Left = picPreviewPhotoPage.Left + _
                         picPreviewPhotoPage.Width + _
                         Math.Round(spaceWidth / 2)
                .Top = picPreviewPhotoPage.Top + _
                       Math.Round((picPreviewPhotoPage.Height - .Height) / 2)

                .Visible = True
            End With


            Dim ImageArea As System.Drawing.Rectangle = _
                My.Computer.Screen.WorkingArea
            Dim cellWidth As Integer, cellHeight As Integer, startTop As Integer, startLeft As Integer
            Dim colCount As Integer, rowCount As Integer
            Dim areaHeight As Integer, areaWidth As Integer
            Dim maxPhotoCount As Integer

            ' Each cell adds 20 pixels of spacing, and the height also adds the 22-pixel title.
            ' With 160x200 photos in a 1920x1040 working area, cells are 180x242. areaWidth 1820
            ' gives 10 columns, areaHeight 1040-87-60 = 893 gives 3 rows, so 30 photos fit per
            ' page.
            cellWidth = photoWidth + 20
            cellHeight = photoHeight + 22 + 20
            areaWidth = ImageArea.Width - 100
            areaHeight = ImageArea.Height - picNextPhotoPage.Height - 60

            colCount = Int(areaWidth / cellWidth)
            rowCount = Int(areaHeight / cellHeight)
            maxPhotoCount = colCount * rowCount

            ' Centres the grid in the full working area. In the example, startTop = (1040-726)/2 =
            ' 157 and startLeft = (1920-1800)/2 = 60.
            startTop = Int((ImageArea.Height - cellHeight * rowCount) / 2)
            startLeft = Int((ImageArea.Width - cellWidth * colCount) / 2)

            Dim rowIndex As Integer, photoPanel As Panel, parentPanel As Panel
            Dim titleLabel As Label, photoBox As PictureBox
            Dim imgExt As Object, j As Integer
            Dim k As Integer
            Dim colIndex As Integer, maxTop As Integer, maxLeft As Integer
            Dim extIndex As Integer
            For j = 1 To fileCount
                imgExt = fileList(j)(9)
                imgExt = Replace(imgExt, "", "", 1, -1, CompareMethod.Binary)
                '获取后缀名
                extIndex = Array.IndexOf(tmpImgExtData, UCase(imgExt))
                If extIndex = -1 Then
                    '循环到下一个
                    GoTo CONTINUE_GET_BIG_IMG_NAME
                End If

                '读取大图片
                tmpImgData(k) = _
                    Image.FromFile(fileList(j)(8))
                k = k + 1

CONTINUE_GET_BIG_IMG_NAME:
            Next j

            ' At least one cell must fit. Otherwise pagePhotoCount is 0, and the page count below
            ' raises instead of producing a number.
            pagePhotoCount = maxPhotoCount
            If photoCount < maxPhotoCount Then
                pagePhotoCount = photoCount
            End If
            ' With 45 photos and 30 per page, this gives Ceiling(1.5) = 2 pages.
            totalPageCount = Math.Ceiling(photoCount / pagePhotoCount)

            '随机函数起效
            Randomize() ' 用系统计时器初始化随机数生成器
            '创建动态的照片控件
            For k = 1 To pagePhotoCount
                parentPanel = New Panel
                photoPanel = New Panel
                photoBox = New PictureBox
                titleLabel = New Label    '生命照标题

                With photoBox
                    .Parent = photoPanel
                    .Dock = DockStyle.Fill
                    .BackColor = Color.Transparent
                    .Name = "img_photo_" & CStr(k)
                End With

                With photoPanel
                    .Parent = parentPanel
                    .Top = 0
                    .Left = 0
                    .Width = photoWidth
                    .Height = photoHeight
                    .BackColor = Color.Transparent
                    .BackgroundImageLayout = ImageLayout.Stretch
                    .Name = "img_photo_panel_" & CStr(k)
                End With

                With titleLabel
                    .Parent = parentPanel
                    .Height = 22
                    .Dock = DockStyle.Bottom
                    .BackColor = Color.Transparent
                    .TextAlign = ContentAlignment.MiddleCenter
                    .Font = New Font("宋体", 12.0!, FontStyle.Bold, GraphicsUnit.Point, CType(134, Byte))
                    .ForeColor = Color.Red
                    .Name = "img_photo_label_" & CStr(k)
                End With

                With parentPanel
                    .Width = photoWidth
                    .Height = photoHeight + titleLabel.Height
                    .BackColor = Color.Transparent
                    '取得随机位置摆放照片
                    maxLeft = My.Computer.Screen.WorkingArea.Width - parentPanel.Width
                    maxTop = My.Computer.Screen.WorkingArea.Height - parentPanel.Height - picNextPhotoPage.Height
                    If isRandomLayout Then
                        .Left = Math.Round(maxLeft * Rnd())
                        .Top = Math.Round(maxTop * Rnd())
                    Else
                        ' Converts the 1-based k into a 0-based column and row. With colCount 10,
                        ' k=10 gives Mod 0, so colIndex becomes 9 and rowIndex becomes Int(1)-1 =
                        ' 0; k=11 gives column 0, row 1. colCount must be at least 1 or the Mod
                        ' raises.
                        colIndex = k Mod colCount
                        rowIndex = Int(k / colCount)
                        If (k / colCount = Int(k / colCount)) Then
                            rowIndex = rowIndex - 1
                        End If

                        If colIndex <= 0 Then
                            colIndex = colCount - 1
                        Else
                            colIndex = colIndex - 1
                        End If

                        .Left = startLeft + (cellWidth * colIndex)
                        .Top = startTop + (cellHeight * rowIndex)
                    End If

                    .Name = "img_photo_parent_" & CStr(k)
                End With

                Me.Controls.Add(parentPanel)
                parentPanel.Controls.Add(titleLabel)
                parentPanel.Controls.Add(photoPanel)
                photoPanel.Controls.Add(photoBox)

                ' Later slots are placed above earlier ones in z-order.
                parentPanel.BringToFront() '将新的照片控件置于最上方
                parentPanel.ContextMenuStrip = cmMenu
                photoPanel.ContextMenuStrip = cmMenu
                photoBox.ContextMenuStrip = cmMenu
                titleLabel.ContextMenuStrip = cmMenu
                picPreviewPhotoPage.ContextMenuStrip = cmMenu
                picNextPhotoPage.ContextMenuStrip = cmMenu
                photoPanel.Update()
                photoBox.Update()
                titleLabel.Update()

                ' Only the local references are cleared; the controls stay owned by the form's
                ' Controls collection.
                photoBox = Nothing
                photoPanel = Nothing
                titleLabel = Nothing
                Threading.Thread.Sleep(5)
            Next k

            '设置事件
            For Each ctlParent As Control In Me.Controls
                If TypeOf ctlParent Is Panel And InStr(ctlParent.Name, _
                                                       "img_photo_parent_") > 0 Then
                    For Each ctlPanel As Control In ctlParent.Controls
                        If (TypeOf ctlPanel Is Panel) And InStr(ctlPanel.Name, _
                                                                "img_photo_panel_") > 0 Then
                            For Each ctlPicture As Control In ctlPanel.Controls
                                If (TypeOf ctlPicture Is PictureBox) And InStr(ctlPicture.Name, _
                                                                               "img_photo_") > 0 Then

                                    ' Mouse handlers are attached only to the picture boxes, the
                                    ' top layer of each slot, so dragging and double-clicking
                                    ' start on the frame image.
                                    AddHandler ctlPicture.MouseDown, AddressOf photo_MouseDown
                                    AddHandler ctlPicture.MouseMove, AddressOf photo_MouseMove
                                    AddHandler ctlPicture.MouseUp, AddressOf photo_MouseUp
                                    AddHandler ctlPicture.MouseDoubleClick, AddressOf movePanel_MouseDoubleClick

                                End If
                            Next ctlPicture
                        End If
                    Next ctlPanel
                End If
            Next ctlParent
            Me.Update()
            ShowPhotoPage()
            ClearMemory()
        Catch ex As Exception
            MsgBox("生命照管理过程中发生错误:" & ex.Message, MsgBoxStyle.Exclamation, "警告.")
            Exit Sub
        End Try

    End Sub

    Private Sub photo_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim mousePos As Point
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                mousePos = Control.MousePosition
                mousePos.Offset(mouseOffset.X, mouseOffset.Y)
                If TypeOf sender Is PictureBox Then
                    ' The picture box's grandparent is the slot's outer panel, so moving it
                    ' carries the photo, frame and title together. currPanel also decides which
                    ' photo the menu commands act on.
                    currPictureBox = sender
                    currPanel = currPictureBox.Parent
                    currPanel = currPanel.Parent
                ElseIf TypeOf sender Is Panel Then
                    currPanel = sender
                    If InStr(currPanel.Name, "imgid_pic_photo_") > 0 Then
                        currPanel = currPanel.Parent
                    End If
                End If
                If TypeOf currPanel Is Panel Then
                    currPanel.Location = mousePos
                    currPanel.Update()
                End If
            End If

        Catch ex As Exception
            MsgBox("生命照控件管理过程中发生错误:" & ex.Message, MsgBoxStyle.Exclamation, "警告.")
            Exit Sub
        End Try
    End Sub

    Private Sub photo_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        Try
            If TypeOf sender Is PictureBox Then
                currPictureBox = sender
                currPanel = currPictureBox.Parent
                currPanel = currPanel.Parent
            ElseIf TypeOf sender Is Panel Then
                currPanel = sender
                If InStr(currPanel.Name, "imgid_pic_photo_") > 0 Then
                    currPanel = currPanel.Parent
                End If
            End If
            If TypeOf currPanel Is Panel Then
                Me.Update()
            End If

        Catch ex As Exception
            MsgBox("生命照控件管理过程中发生错误:" & ex.Message, MsgBoxStyle.Exclamation, "警告.")
            Exit Sub
        End Try
    End Sub

    Protected Sub movePanel_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        '显示大图    
        ShowBigImage()
    End Sub

    Public Sub HideAllPanel()
        Dim ctl As Control
        Try
            For Each ctl In Me.Controls
                If (TypeOf ctl Is Panel) And (InStr(ctl.Name, "img_photo_parent_") > 0) Then
                    With ctl
                        If .Visible Then
                            .Visible = False
                            Me.Update()
                        End If

                    End With
                End If

            Next ctl
        Catch ex As Exception
            MsgBox("生命照管理过程中发生错误:" & ex.Message, MsgBoxStyle.Exclamation, "警告.")
        End Try

    End Sub

    Public Sub restoreAllHidePanel()
        Dim ctl As Control
        Dim tmpLabelText As String, photoNo As Integer, firstPhotoNo As Integer
        Dim childCtl As Control
        Try
            For Each ctl In Me.Controls
                If (TypeOf ctl Is Panel) And (InStr(ctl.Name, "img_photo_parent_") > 0) Then
                    With ctl
                        If Not .Visible Then
                            '循环子控件
                            For Each childCtl In ctl.Controls
                                If (TypeOf childCtl Is Label) And (InStr(childCtl.Name, "img_photo_label") > 0) Then
                                    tmpLabelText = childCtl.Text
                                    ' The label text is built in ShowPhotoPage as "第N张照片". Mid
                                    ' from position 2 drops the first character and Val stops at
                                    ' the first non-digit, so "第12张照片" gives 12.
                                    photoNo = CInt(Val(Mid(tmpLabelText, 2)))
                                    firstPhotoNo = (currPageIndex - 1) * pagePhotoCount + 1
                                    ' Only panels whose photo number lies on the current page come
                                    ' back. Unused slots on a short last page keep the label text
                                    ' of an earlier page, so they stay hidden.
                                    If photoNo >= firstPhotoNo And photoNo <= currPhotoIndex Then
                                        '显示Panel
                                        .Visible = True
                                        Me.Update()
                                        Exit For
                                    End If
                                End If
                            Next childCtl
                        End If
                    End With
                End If

            Next ctl

        Catch ex As Exception
            MsgBox("生命照管理过程中发生错误:" & ex.Message, MsgBoxStyle.Exclamation, "警告.")
        End Try
    End Sub

    Private Sub ShowPhotoPage(Optional ByVal isPreviousPage As Boolean = False)
        Dim ctl As Control
        '显示下一页生命照片
        Try
            If isPreviousPage Then
                ' currPhotoIndex holds the number of photos before the page being built. Going
                ' back from page 3 with 30 per page sets it to (3-2)*30 = 30, so the loop shows
                ' photos 31 to 60 as page 2.
                currPhotoIndex = (currPageIndex - 2) * pagePhotoCount
            End If

            For Each ctl In Me.Controls
                If (TypeOf ctl Is Panel) And (InStr(ctl.Name, "img_photo_parent_") > 0) Then
                    ctl.Visible = False
                End If
            Next ctl
            '随机函数起效
            Randomize() ' 用系统计时器初始化随机数生成器
            Dim labelName As String, photoNoOnPage As Integer
            Dim parentName As String, panelName As String, pictureName As String
            Dim parentPanel As Panel, photoPanel As Panel, photoBox As PictureBox, titleLabel As Label
            For photoNoOnPage = 1 To pagePhotoCount
                currPhotoIndex = currPhotoIndex + 1
                ' currPhotoIndex is 1-based, while tmpImgData is 0-based.
                If (currPhotoIndex < 1) Or (currPhotoIndex > tmpImgData.Length) Then
                    Exit For
                End If
                parentName = "img_photo_parent_" & photoNoOnPage
                panelName = "img_photo_panel_" & photoNoOnPage
                pictureName = "img_photo_" & photoNoOnPage
                labelName = "img_photo_label_" & photoNoOnPage

                ' These lookups depend on the exact names given when the slot controls were
                ' created. If a name is not found, indexing the empty result raises, and the page
                ' stops with a warning.
                parentPanel = Me.Controls.Find(parentName, True)(0)
                photoPanel = Me.Controls.Find(panelName, True)(0)
                photoBox = Me.Controls.Find(pictureName, True)(0)
                titleLabel = Me.Controls.Find(labelName, True)(0)

                With titleLabel
                    .Text = "第" & CStr(currPhotoIndex) & "张照片"
                    .Update()
                End With

                ' The frame is drawn by the picture box on top. The photo itself is the stretched
                ' background of the panel underneath, and the picture box's transparent background
                ' lets it show through.
                With photoBox
                    ' Rnd is in [0,1), so the rounded index runs from 0 to UBound inclusive. With
                    ' UBound 53, Rnd 0.995 gives 52.735, which rounds to 53.
                    .Image = imgBianData(Math.Round(UBound(imgBianData) * Rnd()))
                    .Update()
                End With

                With photoPanel
                    .BackgroundImage = tmpImgData(currPhotoIndex - 1)
                    .Update()
                End With

                With parentPanel
                    .Visible = True
                    .Update()
                End With

                Call Form1.SetFormTopmost(Me, isTopMost)
            Next photoNoOnPage

            ' The loop can leave currPhotoIndex one past the last photo, but only on a short last
            ' page, so it never crosses a page boundary. With 45 photos at 30 per page, page 2
            ' ends at 46 and Ceiling(46/30) is still 2.
            currPageIndex = Math.Ceiling(currPhotoIndex / pagePhotoCount)
            ' With a single page, this first branch applies. The click handlers repeat the page
            ' checks, so navigation stays within 1 to totalPageCount.
            If currPageIndex >= totalPageCount Then  '当前是最后一页
                picNextPhotoPage.Visible = False
                picPreviewPhotoPage.Visible = True
            ElseIf currPageIndex <= 1 Then '当前是第一页
                picNextPhotoPage.Visible = True
                picPreviewPhotoPage.Visible = False
            Else
                picNextPhotoPage.Visible = True
                picPreviewPhotoPage.Visible = True
            End If

            With lbl_CurrPhotoNum
                .BringToFront() '置于最上方
                .Text = "第" & currPageIndex & "页/共" & totalPageCount & "页"
                .Update()
            End With
        Catch ex As Exception
            MsgBox("生命照管理过程中发生错误:" & ex.Message, MsgBoxStyle.Exclamation, "警告.")
            Exit Sub
        End Try

    End Sub

    Private Sub CloseIfAllHidden()
        Dim ctl As Control
        Try
            For Each ctl In Me.Controls
                ' Every control on the form counts, including the page label and the buttons. The
                ' form therefore closes only once both the photos and the command buttons are
                ' hidden.
                If ctl.Visible = False Then

                Else
                    Exit Sub
                End If
            Next ctl
            Close()
        Catch ex As Exception
            MsgBox("生命照管理过程中发生错误:" & ex.Message, MsgBoxStyle.Exclamation, "警告.")
        End Try
    End Sub

    Private Sub ShowBigImage()
        '显示大图
        Dim ctl As Control
        Try
            If TypeOf currPanel Is Panel Then
                If Not currPanel.Visible Then
                    Exit Sub
                End If
                Dim bigImageForm As Frm_ScreenPhotoShowBigImage

                ' My.Forms returns one shared instance. If it is already open, it is refreshed
                ' instead of shown again.
                bigImageForm = My.Forms.Frm_ScreenPhotoShowBigImage
                bigImageForm.myParentForm = Me
                bigImageForm.myParentObject = currPanel
                '尝试显示大图的同时，加载大图
                For Each ctl In currPanel.Controls
                    If TypeOf ctl Is Panel Then
                        bigImageForm.myPhotoImg = ctl.BackgroundImage
                        Exit For
                    End If
                Next
                If bigImageForm.Visible Then
                    bigImageForm.ShowPhotoImg()
                Else
                    bigImageForm.Show()
                End If
                bigImageForm = Nothing
            End If
        Catch ex As Exception
            MsgBox("生命照管理过程中发生错误:" & ex.Message, MsgBoxStyle.Exclamation, "警告.")
            Exit Sub
        End Try
    End Sub

    Private Sub cmClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmClose.Click
        '关闭整个程序
        Me.Close()
    End Sub

    Private Sub Frm_ScreenAlbumManagement_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            SysLog.Insert(SysLog.Get_module_name(Me.Name), "设置窗体显示方式")
            '将窗体置为透明
            Call Form1.setFormTransparent(Me, True)
            ' The menu check marks are reset to match isTopMost and the visible command buttons
            ' before loading.
            isTopMost = False
            Me.TopMost = isTopMost
            cmShowTopMost.CheckState = System.Windows.Forms.CheckState.Unchecked
            cmHideCommand.CheckState = System.Windows.Forms.CheckState.Unchecked
            OpenTmpPhotoAlbum()
        Catch ex As Exception
            MsgBox("生命照管理过程中发生错误:" & ex.Message, MsgBoxStyle.Exclamation, "警告.")
            Exit Sub
        End Try
    End Sub

    Private Sub cmCloseCurrPhoto_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmCloseCurrPhoto.Click
        '关闭当前生命照
        Try
            If TypeOf currPanel Is Panel Then
                '隐藏当前生命照
                currPanel.Visible = False
                Me.Update()
            End If
            CloseIfAllHidden()
        Catch ex As Exception
            MsgBox("生命照管理过程中发生错误:" & ex.Message, MsgBoxStyle.Exclamation, "警告.")
            Exit Sub
        End Try
    End Sub

    Private Sub cmRestoreAllPhoto_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmRestoreAllPhoto.Click
        '恢复全部隐藏的生命照
        restoreAllHidePanel()
    End Sub

    Private Sub Frm_ScreenAlbumManagement_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        SysLog.Insert(SysLog.Get_module_name _
                       (Me.Name), _
                       "关闭个人信息管理模块")
        disposeImgBianData()
        ClearMemory()
    End Sub

    Private Sub picPreviewPhotoPage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picPreviewPhotoPage.Click
        '显示上一页
        Dim isFirstPage As Boolean
        isFirstPage = (currPageIndex <= 1)
        If isFirstPage Then Exit Sub
        ShowPhotoPage(True)
    End Sub

    Private Sub picNextPhotoPage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picNextPhotoPage.Click
        '显示下一页
        Dim isLastPage As Boolean
        isLastPage = (currPageIndex >= totalPageCount)
        If isLastPage Then Exit Sub
        ShowPhotoPage()
    End Sub

    Private Sub cmCloseAllPhoto_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmCloseAllPhoto.Click
        '隐藏所有生命照
        HideAllPanel()
        CloseIfAllHidden()
    End Sub

    Private Sub cmHideCommand_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmHideCommand.Click
        '将所有命令按钮隐藏/显示
        Dim isChecked As Boolean, menuItem As System.Windows.Forms.ToolStripMenuItem
        Try
            menuItem = cmHideCommand
            isChecked = (menuItem.CheckState = System.Windows.Forms.CheckState.Checked)
            If isChecked Then
                '显示所有命令按钮
                menuItem.CheckState = System.Windows.Forms.CheckState.Unchecked
                lbl_CurrPhotoNum.Visible = True
                picPreviewPhotoPage.Visible = True
                picNextPhotoPage.Visible = True
            Else
                '隐藏所有命令按钮
                menuItem.CheckState = System.Windows.Forms.CheckState.Checked
                lbl_CurrPhotoNum.Visible = False
                picPreviewPhotoPage.Visible = False
                picNextPhotoPage.Visible = False
            End If
            menuItem = Nothing
            CloseIfAllHidden()
        Catch ex As Exception
            MsgBox("生命照管理过程中发生错误:" & ex.Message, MsgBoxStyle.Exclamation, "警告.")
            Exit Sub
        End Try
    End Sub

    Private Sub cmShowTopMost_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmShowTopMost.Click
        '关闭高清大图，切换置顶显示
        Dim bigImageForm As Frm_ScreenPhotoShowBigImage

        Dim isChecked As Boolean, menuItem As System.Windows.Forms.ToolStripMenuItem
        Try
            bigImageForm = My.Forms.Frm_ScreenPhotoShowBigImage
            isChecked = bigImageForm.Visible
            If isChecked Then
                ' Any open large view is closed before the top-most state changes.
                bigImageForm.Close()
            End If
            bigImageForm = Nothing

            menuItem = cmShowTopMost
            isChecked = (menuItem.CheckState = System.Windows.Forms.CheckState.Checked)
            If isChecked Then
                '取消置顶
                menuItem.CheckState = System.Windows.Forms.CheckState.Unchecked
                isTopMost = False
            Else
                '开启置顶功能
                menuItem.CheckState = System.Windows.Forms.CheckState.Checked
                isTopMost = True
            End If
            menuItem = Nothing
            Me.TopMost = isTopMost
        Catch ex As Exception
            MsgBox("生命照管理过程中发生错误:" & ex.Message, MsgBoxStyle.Exclamation, "警告.")
            Exit Sub
        End Try
    End Sub

    Private Sub cmDisplayBigImage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmDisplayBigImage.Click
        '显示高清大图
        ShowBigImage()
    End Sub

    Private Sub ClearCurrPhoto_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lbl_CurrPhotoNum.MouseDown, picPreviewPhotoPage.MouseDown, picNextPhotoPage.MouseDown
        Try
            ' Clearing the current photo here means menu commands opened from the page buttons or
            ' the page label do not act on the last touched photo.
            currPanel = Nothing
            currPictureBox = Nothing
        Catch ex As Exception
            MsgBox("生命照管理过程中发生错误:" & ex.Message, MsgBoxStyle.Exclamation, "警告.")
            Exit Sub
        End Try
    End Sub

    Private Sub Frm_ScreenAlbumManagement_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        '关闭所有大图窗体
        Dim bigImageForm As Frm_ScreenPhotoShowBigImage, isVisible As Boolean
        ' The large-image form is a separate shared window. It is closed here so it does not
        ' remain open after the album closes.
        bigImageForm = My.Forms.Frm_ScreenPhotoShowBigImage

        isVisible = bigImageForm.Visible
        If isVisible Then
            bigImageForm.Close()
        End If
        bigImageForm = Nothing
    End Sub

End Class
