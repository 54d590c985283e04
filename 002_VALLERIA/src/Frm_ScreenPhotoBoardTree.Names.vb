Partial Public Class Frm_ScreenPhotoBoardTree
    Inherits System.Windows.Forms.Form

    ' The names the pieces of this window use for its controls (declared in
    ' Frm_ScreenPhotoBoardTree.Designer.vb), for the program's objects, and the delegates and
    ' routines its moving windows are driven by.

#Region "控件"
    '相框面板 (照片板)
    Private ReadOnly Property PanelPhotoImg As Panel
        Get
            Return myPanelPhoto
        End Get
    End Property
    Private ReadOnly Property pnlTools As Panel
        Get
            Return myPanelPhoto
        End Get
    End Property
    '照片板的定时器
    Private ReadOnly Property TmrDisplayNote As Timer
        Get
            Return myTimer
        End Get
    End Property
    Private ReadOnly Property tmr轮显 As Timer
        Get
            Return myTimer
        End Get
    End Property
    '右键菜单
    Private ReadOnly Property RightClickMenuItemSetCurrFrmTopMost As ToolStripMenuItem
        Get
            Return cmShowTopMost
        End Get
    End Property
    Private ReadOnly Property RightClickMenuItemFullScreenCurrFrm As ToolStripMenuItem
        Get
            Return cmStartAnimalMove
        End Get
    End Property
    Private ReadOnly Property RightClickMenuItemPlaySwitch As ToolStripMenuItem
        Get
            Return cmStartFloatXiaoShiJianImage
        End Get
    End Property
    Private ReadOnly Property RightClickMenuItemDisplayNotePlaySwitch As ToolStripMenuItem
        Get
            Return cmStartFloatHeart
        End Get
    End Property
    Private ReadOnly Property chkOption1 As ToolStripMenuItem
        Get
            Return cmStartFloatXiaoShiJianImage
        End Get
    End Property
    Private ReadOnly Property chkOption2 As ToolStripMenuItem
        Get
            Return cmStartFloatHeart
        End Get
    End Property
    '动画图标
    Private ReadOnly Property picIcon1 As Label
        Get
            Return picDongHua_1
        End Get
    End Property
    Private ReadOnly Property picIcon2 As Label
        Get
            Return picDongHua_2
        End Get
    End Property
    Private ReadOnly Property picIcon3 As Label
        Get
            Return picDongHua_3
        End Get
    End Property
    Private ReadOnly Property picIcon4 As Label
        Get
            Return picDongHua_4
        End Get
    End Property
    Private ReadOnly Property picIcon5 As Label
        Get
            Return picDongHua_5
        End Get
    End Property
#End Region

#Region "对象"
    Private ReadOnly Property Sql_Date As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property
    Private ReadOnly Property myFile As clsFilePathMgr
        Get
            Return FilePathMgr
        End Get
    End Property
    Private ReadOnly Property module_name As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property
    Private ReadOnly Property formTopmostApi As clsAPIFunction
        Get
            Return APIFunction
        End Get
    End Property

    Private Class WinApi
        Public Shared ReadOnly Property Api As clsAPIFunction
            Get
                Return APIFunction
            End Get
        End Property
    End Class

    '隐藏的文字 (按编号取)
    Private Class ProtectedStrings
        Public Class Decoder
            Public Shared Function GetString(ByVal id As Integer) As String
                Return StringLookup.HiddenStringTable.GetHiddenText(id)
            End Function
        End Class
    End Class

    Private Class StringProtection
        Public Class StringTable
            Public Shared Function GetString(ByVal id As Integer) As String
                Return StringLookup.HiddenStringTable.GetHiddenText(id)
            End Function
        End Class
    End Class
#End Region

#Region "过程"
    '选择照片文件夹的对话框
    Private Function GetPath() As FolderBrowserDialog
        ' Each call returns the same fbdBackup instance, so whatever a caller sets on the dialog
        ' is still there on the next call.
        Return fbdBackup
    End Function

    '轮显的照片、图标和照片框的数量
    Private Sub 初始化轮显控件()
        ' ImplAnimal runs before the lists are assigned, and int控件数量 is set to a fixed 11 rather
        ' than counted from photoBoard or tmpImgData.
        ImplAnimal()
        lstTriangleImage = tmpImgData
        arr图标 = photoBoard
        int控件数量 = 11
    End Sub

    '关闭时保存的参数: 载入时没有读取的参数，无需保存
    Private Sub setParams()
    End Sub

    ''' <summary>
    ''' Blocks whichever thread calls it, so in MoveWaterFallsForm each 35 ms pause holds the
    ''' looping thread while the queued moves run on the form's thread.
    ''' </summary>
    Private Shared Sub Sleep(ByVal Milliseconds As Integer)
        Threading.Thread.Sleep(Milliseconds)
    End Sub

    '漂浮窗体: 关闭、移到指定位置
    Private Delegate Sub FormDelegate(ByVal frm As Form)
    ''' <summary>
    ''' Its shape matches both MoveForm(frm, x, y) and setsetFormLocation, so AddressOf MoveForm
    ''' binds to the three-argument overload, not the mouse handler.
    ''' </summary>
    Private Delegate Sub MoveFormDelegate(ByVal frm As Form, ByVal x As Integer, ByVal y As Integer)
    Private Delegate Sub MoveDelagate(ByVal frm As Form)
    Private Delegate Sub SetFormLocationDelagate(ByVal frm As Form, ByVal x As Integer, ByVal y As Integer)

    Private Sub CloseForm(ByVal frm As Form)
        关闭窗体(frm)
    End Sub

    ''' <summary>
    ''' Hands the form to 关闭窗体, the same routine CloseForm uses.
    ''' </summary>
    Private Sub MoveOrnamentForm(ByVal frm As Form)
        关闭窗体(frm)
    End Sub

    Private Sub MoveForm(ByVal frm As Form, ByVal x As Integer, ByVal y As Integer)
        设置窗体位置(frm, x, y)
    End Sub

    Private Sub setsetFormLocation(ByVal frm As Form, ByVal x As Integer, ByVal y As Integer)
        设置窗体位置(frm, x, y)
    End Sub

    '按住鼠标拖动漂浮窗体 (WM_SYSCOMMAND, SC_MOVE + HTCAPTION)
    Private Sub MoveForm(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' Posts WM_SYSCOMMAND with SC_MOVE plus HTCAPTION to the control's form, so Windows runs
        ' its own drag loop as if the caption were held. FindForm lets any child control start the
        ' drag, but the sender must sit on a form.
        Win32Api.SendMessage(CType(sender, Control).FindForm().Handle, &H112, &HF012, 0)
    End Sub

    ''' <summary>
    ''' It has no Handles clause, so it runs only where it is attached with AddHandler.
    ''' </summary>
    Private Sub WaterFallsPanel_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        MoveForm(sender, e)
    End Sub

    '瀑布窗体从屏幕上方落到下方后关闭
    Private Sub MoveWaterFallsForm(ByVal frm As Form)
        Dim moveHandler As MoveFormDelegate
        Dim closeHandler As FormDelegate
        Try
            ' Each pass queues a 5-pixel drop. A window starting at Y 0 on a 1080-pixel screen
            ' needs 216 passes, about 7.6 seconds at 35 ms each, plus any wait inside
            ' MyThreadSleepTime_Forever.
            Do While frm.Top < My.Computer.Screen.Bounds.Height
                ' Setting isGridDockSmile ends the fall early, but the close below is still
                ' queued.
                If isGridDockSmile Then Exit Do
                MyThreadSleepTime_Forever()
                moveHandler = New MoveFormDelegate(AddressOf MoveForm)
                ' BeginInvoke runs the move on the thread that owns frm's handle and returns at
                ' once, so frm.Top may not yet show the earlier queued moves when it is read
                ' again.
                frm.BeginInvoke(moveHandler, New Object() {frm, frm.Left, frm.Top + 5})
                Sleep(35)
            Loop
            ' The close is queued after every move, so it runs only once those moves have run.
            closeHandler = New FormDelegate(AddressOf CloseForm)
            frm.BeginInvoke(closeHandler, New Object() {frm})
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    '漂浮头像、滑过的图片、轮显照片和右键菜单的操作
    Private Sub SwitchSleepState()
        切换睡眠状态(Nothing, Nothing)
    End Sub
#End Region

End Class
