''' <summary>
''' Shows a tip message from the public field Get_Bank_Save_Tip_Info_Str in a rich text box near the
''' bottom-right of the screen's working area, kept topmost and shown without taking focus. Each
''' Activated or Shown event sets isCurrFormLoadAndOpened and reruns initForm, which refills the
''' text and repositions the form. On closing, the flag decides whether the cbIKnowBankSave choice
''' is saved through SystemInfo.Save_Data. Context-menu handlers copy, select or zoom the text, and
''' clicked links go to Open_Link.
''' </summary>
Public Class Frm_Bank_Save_Warning
    ''' <summary>
    ''' Read on every initForm, so the caller must assign it before the form is shown, and a later
    ''' change appears on the next activation.
    ''' </summary>
    Public Get_Bank_Save_Tip_Info_Str As String
    Public currTime As Date
    ''' <summary>
    ''' Left edge kept 50 px from the right of the working area, e.g. a 1920-wide area and a
    ''' 400-wide form give 1470.
    ''' </summary>
    Dim paintXNum As Integer
    ''' <summary>
    ''' Gate for FormClosing: saving runs only after an activation. It is cleared before saving, so
    ''' a repeated close does not save twice.
    ''' </summary>
    Public isCurrFormLoadAndOpened As Boolean
    Protected Overrides ReadOnly Property ShowWithoutActivation() As Boolean
        Get
            Return True
        End Get
    End Property
    ''' <summary>
    ''' Builds "control name,value," where value is today's date as yyyy-MM-dd when checked, or
    ''' "False" when not, and saves it under the control name as a bool setting.
    ''' </summary>
    Private Sub Save_If_reserve_BankAutoSaveNotePrint_Setting()
        Try
            Dim tempStr As String = ""
            Dim IsReserveBankAutoSaveNotePrint As Boolean = cbIKnowBankSave.Checked
            Dim SRF As clsSystemInfo = SystemInfo
            Dim ctrlName As String = Me.cbIKnowBankSave.Name
            tempStr += ctrlName + ","
            If IsReserveBankAutoSaveNotePrint Then
                tempStr += FormatDateStr(CStr(Today), "yyyy-MM-dd") + ","
            Else
                tempStr += CStr(IsReserveBankAutoSaveNotePrint) + ","
            End If
            SRF.Save_Data(TableSysInfo, KeySysInfo, FieldsSysInfo, tempStr, ctrlName,
            "Is_ReserveBank_AutoSaveNotePrint", "bool")
            SRF = Nothing
        Catch ex As Exception
            ' The error is only shown, not rethrown, so the form still closes.
            MsgBox("保存是否保留银行文本配置信息时出现错误：" + ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    Public Sub initForm()
        Try
            currTime = Now()
            initTipInfo()
            Me.paintXNum = My.Computer.Screen.WorkingArea.Width - Me.Width - 50
            setFormInitPosition(Me, paintXNum)
            clsPublic.SetFormTopmost(Me, True)
        Catch ex As Exception
            MsgBox("初始化窗体时发生错误：" + ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub
    Private Sub initTipInfo()
        Try
            Dim CR As Char = Chr(13)
            ' Fifty spaces and two carriage returns put the tip text two lines below a blank first
            ' line.
            Dim strTemp As String = "                                                  " + CR + CR
            strTemp += Get_Bank_Save_Tip_Info_Str
            Me.rtbDataView.Text = strTemp
        Catch ex As Exception
            MsgBox("初始化信息时发生错误：" + ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub
    Private Sub UnNeedInForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdConfirm.Click
        Me.Close()
    End Sub
    '当鼠标右键选择复制时发生
    Private Sub rtbDataView_Copy(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmCopy.Click
        Me.rtbDataView.Copy()
    End Sub
    '当在控件的字符串中选择所有文本时发生。
    Private Sub rtbDataView_SelectAll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmSelectAll.Click
        Me.rtbDataView.SelectAll()
    End Sub
    '放大字体
    Private Sub rtbDataView_ZoomIn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmMagnify.Click
        Font_Magnify(Me.rtbDataView)
    End Sub
    '缩小字体
    Private Sub rtbDataView_ZoomOut(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmShrink.Click
        Font_Shrink(Me.rtbDataView)
    End Sub
    '还原默认字体大小
    Private Sub rtbDataView_Recovery(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmRecovery.Click
        Font_Recover(Me.rtbDataView)
    End Sub
    Private Sub Frm_Bank_Save_Warning_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A close with no activation since the last save skips saving and repositioning.
        Dim IsNotLoadAndOpened As Boolean = Not isCurrFormLoadAndOpened
        If IsNotLoadAndOpened Then
            Return
        End If
        '【如果窗口加载并打开成功则清除加载并成功打开窗体标识】
        isCurrFormLoadAndOpened = False
        ' Saved before the visibility check, so a hidden form still stores the choice.
        Save_If_reserve_BankAutoSaveNotePrint_Setting()
        Dim IsCurrFormVisible As Boolean = Me.Visible
        If IsCurrFormVisible Then
            setFormClosePosition(Me, "Default")
        End If
    End Sub
    Private Sub Frm_Bank_Save_Warning_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        ' Gap 4: the form snaps back only when its bottom passes the working-area bottom by more
        ' than 4 px.
        setFormMovePosition(Me, paintXNum, 4, "Default")
    End Sub
    Private Sub onLinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles rtbDataView.LinkClicked
        Open_Link(e.LinkText)
    End Sub
    ''' <summary>
    ''' This runs on every activation (and once when shown: the form is shown without activation),
    ''' so the text, position and topmost state are reset each time, and closing is allowed to save.
    ''' </summary>
    Private Sub Frm_Bank_Save_Warning_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.Shown
        ' Set before initForm, so a close still saves even if initialisation reports an error.
        Me.isCurrFormLoadAndOpened = True
        initForm()
    End Sub
#Region "窗口位置"
    ' 提示窗口停在屏幕工作区的右下角，横向位置 x 由调用者给出
    Private Sub setFormInitPosition(ByVal frm As Form, ByVal x As Integer)
        ' Aligns the bottom edge with the working-area bottom, above the taskbar.
        frm.Location = New Point(x, My.Computer.Screen.WorkingArea.Bottom - frm.Height)
    End Sub

    ' 移动时保持在工作区之内
    Private Sub setFormMovePosition(ByVal frm As Form, ByVal x As Integer, ByVal gap As Integer, ByVal positionName As String)
        Dim area As Rectangle = My.Computer.Screen.WorkingArea
        ' Only downward overflow is corrected; the form can still be dragged up or sideways.
        If frm.Top + frm.Height > area.Bottom + gap Then
            frm.Top = area.Bottom - frm.Height
        End If
    End Sub

    ' 关闭时的位置：程序不读取它，下次仍由 setFormInitPosition 放置
    Private Sub setFormClosePosition(ByVal frm As Form, ByVal positionName As String)
    End Sub
#End Region
End Class
