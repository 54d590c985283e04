''' <summary>
''' Find-and-replace dialog that works on text held by Frm_NoteAffairInfo: it reads the search and
''' replacement strings from its text boxes and hands the actual searching and replacing to that
''' form's textFind, textReplace and textAllReplace. lblMsg reports the result. Load copies
''' currFindStr into the find box and sets isNoteAffairFindFormOpened to True; FormClosed sets it
''' back to False, and FormClosing stores the dialog's position on the info form. The find and
''' replace menu items switch modes by checking one item and enabling or disabling the replace
''' controls. A left press on the title bar is intercepted to activate the info form and return
''' focus to the find box.
''' </summary>
Public Class Frm_NoteAffairFind
    ''' <summary>
    ''' Must be set before the form loads, because loadFindText copies it into txtFind only once, at
    ''' Load time.
    ''' </summary>
    Public currFindStr As Object
    ''' <summary>
    ''' 窗体是否已经打开：true-打开，false:关闭
    ''' </summary>
    ''' <remarks></remarks>
    Public isNoteAffairFindFormOpened As Boolean

    ''' <summary>
    ''' 窗体加载：加载原查找文字
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Frm_NoteAffairFind_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '加载已经输入的查找内容
        loadFindText()
        ' Lets the form's KeyDown handler see Escape even when a text box or button has focus.
        Me.KeyPreview = True
    End Sub

    Const WM_NCLBUTTONDOWN = &HA1      '这个常量的意思是 用户在非客户区摁下鼠标
    Const HTCAPTION = 2                '标示鼠标在标题栏上
    Const WM_MOVING = &H216            '窗体正在移动
    Const WM_MOVE = &H3                '窗体已经移动
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Try
            ' The title-bar press returns without calling MyBase.WndProc, so Windows never gets
            ' the message and the window cannot be dragged by its caption. And evaluates both
            ' operands.
            If m.Msg = WM_NCLBUTTONDOWN And m.WParam.ToInt32 = HTCAPTION Then
                '在标题栏上按下时
                selectInfoAndFocusFind()
                Exit Sub
            End If
            ' 将系统消息传递给父类的WndProc
            MyBase.WndProc(m)
        Catch exp As Exception
            ' Any exception while handling a message is shown to the user and swallowed rather
            ' than raised.
            MsgBox("出现错误，错误原因：" & exp.Message, MsgBoxStyle.Exclamation, "提示信息")
        End Try
    End Sub

    ''' <summary>
    ''' 加载查找文字并设置窗体open状态为true
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub loadFindText()
        With Me
            ' A Nothing value leaves the box empty.
            .txtFind.Text = currFindStr
        End With
        ' Paired with the FormClosed handler, so the flag is True only between load and close.
        isNoteAffairFindFormOpened = True
    End Sub

    Private Sub selectInfoAndFocusFind()
        ' Activates the info form first, then puts the keyboard focus back on this dialog's find
        ' box.
        Frm_NoteAffairInfo.Select()
        txtFind.Focus()
    End Sub

    ''' <summary>
    ''' 呈现替换按钮
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub displayReplaceInterface()
        ' Both menu checkmarks are set explicitly, so only one mode shows as checked. Any earlier
        ' result message is hidden.
        mReplace.CheckState = CheckState.Checked
        mFind.CheckState = CheckState.Unchecked
        lblMsg.Visible = False
        CmdAllReplace.Enabled = True
        CmdReplace.Enabled = True
        txtReplace.Enabled = True
    End Sub

    ''' <summary>
    ''' 呈现查找界面
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub displayFindInterface()
        ' Mirror of displayReplaceInterface: the replace text box and both replace buttons are
        ' disabled in find mode.
        mFind.CheckState = CheckState.Checked
        mReplace.CheckState = CheckState.Unchecked
        lblMsg.Visible = False
        CmdAllReplace.Enabled = False
        CmdReplace.Enabled = False
        txtReplace.Enabled = False
    End Sub

    ''' <summary>
    ''' 关闭窗体
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' 查找工具-点击
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mFind.Click
        displayFindInterface()
    End Sub

    ''' <summary>
    ''' 替换工具-点击
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mReplace.Click
        displayReplaceInterface()
    End Sub

    ''' <summary>
    ''' 查找
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFind.Click
        Dim isFind As Boolean
        Dim findStr As Object
        findStr = txtFind.Text
        ' If ZdbMoveForm.IsEmptyValue reports the text as empty, the search is skipped and focus
        ' returns to the find box.
        If ZdbMoveForm.IsEmptyValue(findStr) Then
            MsgBox("请输入查找内容", MsgBoxStyle.Exclamation, "提示信息")
            txtFind.Focus()
            Exit Sub
        End If
        With Frm_NoteAffairInfo
            '调用窗体中的方法进行文字查找,并返回文字查找结果：boolean值，true-找到，false-未找到
            isFind = .textFind(findStr, False)
            If isFind = False Then
                lblMsg.Visible = True
            Else
                lblMsg.Visible = False
            End If
            ' The text is reset on every click, but it is only visible when the search found
            ' nothing.
            lblMsg.Text = "记录未找到"
        End With
    End Sub

    ''' <summary>
    ''' 替换
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CmdReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReplace.Click
        Dim isReplace As Boolean
        Dim findStr, replaceStr As Object
        findStr = txtFind.Text
        replaceStr = txtReplace.Text()
        ' Same empty-input guard as cmdFind_Click. The replacement text may be empty.
        If ZdbMoveForm.IsEmptyValue(findStr) Then
            MsgBox("请输入查找内容", MsgBoxStyle.Exclamation, "提示信息")
            txtFind.Focus()
            Exit Sub
        End If
        With Frm_NoteAffairInfo
            '调用窗体中的方法进行文字替换,并返回结果：boolean值，true-找到，false-未找到
            isReplace = .textReplace(findStr, replaceStr)
            If isReplace = False Then
                lblMsg.Visible = True
            Else
                lblMsg.Visible = False
            End If
            ' As in cmdFind_Click, the message is always written but shown only when textReplace
            ' returns False.
            lblMsg.Text = "记录未找到，请变更查找条件"
        End With
    End Sub


    ''' <summary>
    ''' 全部替换
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CmdAllReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAllReplace.Click
        Dim isFind As Boolean
        Dim findStr, replaceStr As Object
        findStr = txtFind.Text
        replaceStr = txtReplace.Text()
        If ZdbMoveForm.IsEmptyValue(findStr) Then
            MsgBox("请输入查找内容", MsgBoxStyle.Exclamation, "提示信息")
            txtFind.Focus()
            Exit Sub
        End If
        ' Choosing No leaves the text untouched.
        If MsgBox("确定待查字符是否全部替换为" & vbCrLf & "被替换文本吗？", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, "信息") = MsgBoxResult.No Then
            Exit Sub
        End If
        With Frm_NoteAffairInfo
            ' textAllReplace is called only after this find reports a match. Otherwise the
            ' not-found message is shown and the method stops.
            isFind = .textFind(findStr, True)
            If isFind = False Then
                lblMsg.Visible = True
                lblMsg.Text = "记录未找到，请变更查找条件"
                Exit Sub
            End If
            .textAllReplace(findStr, replaceStr)
        End With
        ' lblMsg is reused as a success notice once textAllReplace returns.
        With lblMsg
            .Visible = True
            .Text = "全部替换完成"
        End With
    End Sub

    Private Sub Frm_NoteAffairFind_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        txtFind.Focus()
        ' Set after the dialog is shown, so it stays above the info form while the user works in
        ' that form.
        TopMost = True
    End Sub

    Private Sub Frm_NoteAffairFind_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the dialog through the normal path, so FormClosing and FormClosed still
        ' run.
        If e.KeyValue = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' 窗体关闭：设置窗体open状态为false
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Frm_NoteAffairFind_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        isNoteAffairFindFormOpened = False
    End Sub

    Private Sub Frm_NoteAffairFind_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        With Frm_NoteAffairInfo
            ' Left and Top are read during FormClosing, before the window is destroyed, and stored
            ' on the info form.
            .frmNoteFindPos_left = Me.Left
            .frmNoteFindPos_top = Me.Top
        End With
    End Sub

    Private Sub pnlHead_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs)
        ' Passes the cursor coordinates to ZdbMoveForm.LockedControl, then on every move activates
        ' the info form and refocuses the find box.
        ZdbMoveForm.LockedControl(e.X, e.Y)
        selectInfoAndFocusFind()
    End Sub

    Private Sub pnlHead_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs)
        ' Passes this form, the pressed button and the cursor position to
        ' ZdbMoveForm.Move_Mouse_Down.
        ZdbMoveForm.Move_Mouse_Down(Me, e.Button, e.X, e.Y, True, False)
    End Sub
End Class
