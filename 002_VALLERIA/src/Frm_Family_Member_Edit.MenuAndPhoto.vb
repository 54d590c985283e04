' Handles the family-member edit form's note menu, password unlock, Enter-key button switching,
' holiday entry and photo actions. Unlocking compares the encoded form of the typed password with
' txtMemberPassword, which holds the stored encoded value until unlock. It then decodes the notes
' and password into visible fields and sets isUnlocked. The shared Member_Id decides whether Enter
' triggers Update (existing record) or Add (new record), and tab index 3 hosts the password and
' notes boxes.
Imports rtbPrint
Imports System.Drawing.Imaging


Partial Public Class Frm_Family_Member_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True only after a matching password has revealed the decoded fields; nothing in these
    ''' handlers resets it.
    ''' </summary>
    Private isUnlocked As Boolean

    '改变ComboBox宽度 
    Private Sub Frm_Adjust_ComboBox(ByVal d As Object, ByVal e As System.EventArgs) Handles cboField4.DropDown
        Call Adjust_ComboBox_Width()
    End Sub

    Private Sub btnUnlock_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles btnPassword.Click
        ' Untyped locals: n is the stored encoded password, o the encoded notes text, h the
        ' decoded password.
        Dim h, n, o
        Try
            Dim m = Get_TextBox_Value(txtPassword)
            n = txtMemberPassword.Text
            o = txtNotes.Text

            ' An empty entry is rejected before encoding, so only non-empty input reaches the
            ' comparison.
            If Is_Empty_Value(m) Then
                MsgBox("未找到本人或亲友登记信息!", MsgBoxStyle.Exclamation, "提示")
                txtPassword.Text = ""
                txtPassword.Focus()
                Exit Sub
            End If

            ' The input is encoded rather than the stored value decoded, so the check compares
            ' encoded text with encoded text.
            m = My_Encode(m)
            If m <> n Then
                MsgBox("", MsgBoxStyle.Exclamation, "提示")
                txtPassword.Text = ""
                txtPassword.Focus()
                Exit Sub
            End If

            With Me
                .btnUnlock.Enabled = False
                .btnUnlock.Text = ""
                .btnUnlock.Refresh()
                .lblPasswordPrompt.Visible = False
                .txtPassword.Visible = False
                ' The notes were captured in o before this block, so decoding reads the stored
                ' encoded text and not anything already changed here.
                .txtNotes.Text = Product_Reg_Decode(o)
                ' The same decoded password fills both the password and the confirm box, so they
                ' start out matching.
                h = My_Decode(n)
                .txtMemberPassword.Text = h
                .txtPasswordConfirm.Text = h
                .btnUnlock.Enabled = True
                .btnUnlock.Text = ""
                .btnUnlock.Visible = False
                .txtNotes.Visible = True
                .txtNotes.Focus()
                .txtMemberPassword.Visible = True
                .txtPasswordConfirm.Visible = True
                .lblPassword.Visible = True
                .lblPasswordConfirm.Visible = True
                .lblNotes.Visible = True
            End With
            ' Reached only if every step above succeeds; any exception goes to the Catch and
            ' leaves the flag False.
            isUnlocked = True
        Catch ex As Exception
            MsgBox("读本人登记出错:" & ex.Message, MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End Try
    End Sub

    Private Sub mnuCopy_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles mnuCopy.Click


        txtNotes.Copy()

    End Sub

    Private Sub mnuSelectAll_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles mnuSelectAll.Click
        txtNotes.SelectAll()
    End Sub

    Private Sub mnuStyleWord_Click(ByVal d As Object, ByVal e As EventArgs)
        Call Global_Style_Word(txtNotes)

    End Sub
    Private Sub mnuStyleExcel_Click(ByVal d As Object, ByVal e As EventArgs)
        Call Global_Style_Excel(txtNotes)
    End Sub

    Private Sub mnuStylePPT_Click(ByVal d As Object, ByVal e As EventArgs)


        Call Global_Style_PPT(txtNotes)
    End Sub

    Private Sub txtNotes_LinkClicked(ByVal d As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles rtbNote.LinkClicked
        Open_Link(e.LinkText)
    End Sub

    '取消窗口缺省Accept按扭
    Private Sub Frm_Clear_AcceptButton(ByVal d As Object, ByVal e As System.EventArgs) Handles rtbNote.Enter
        ' With no AcceptButton, pressing Enter inside the rich text box adds a line break instead
        ' of clicking a form button.
        AcceptButton = Nothing
    End Sub
    '动态改变窗口缺省的Accept按扭
    Private Sub Frm_Set_AcceptButton(ByVal d As Object, ByVal e As System.EventArgs) Handles rtbNote.Leave
        Dim isEditMode As Boolean
        ' A non-empty Member_Id means an existing record is being edited, so Enter maps to Update;
        ' otherwise it maps to Add.
        isEditMode = Not Is_Empty_Value(Member_Id)
        If isEditMode Then
            AcceptButton = btnUpdate
        Else
            AcceptButton = btnAdd
        End If
    End Sub

    Private Sub Frm_Set_Focus(ByVal d As Object, ByVal e As System.EventArgs) Handles TabMain.SelectedIndexChanged
        Dim isActive As Boolean
        Try
            With txtPassword
                ' And evaluates both operands. While the password box is still visible on tab 3,
                ' Enter goes to the unlock button.
                isActive = .Visible And tabMain.SelectedIndex = 3
                If isActive Then
                    .Focus()
                    AcceptButton = btnUnlock
                Else
                    isActive = Not Is_Empty_Value(Member_Id)
                    If isActive Then
                        AcceptButton = btnUpdate
                    Else
                        AcceptButton = btnAdd
                    End If
                End If
            End With
            With txtNotes
                ' After unlock the password box is hidden, so on tab 3 focus goes to the notes box
                ' instead.
                isActive = .Visible And tabMain.SelectedIndex = 3
                If isActive Then
                    .Focus()
                End If
            End With
        Catch ex As Exception
            MsgBox("编辑DataGrid时发生错误:" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub


    Private Sub btnAddHoliday_Click(ByVal d As Object, ByVal e As EventArgs) Handles btnField4.Click
        Dim isHoliday, isWorkday As Boolean
        Dim holidayName As String
        Try
            Dim selDate = dtpDate.Value
            isHoliday = chkHoliday.Checked
            isWorkday = chkWorkday.Checked
            holidayName = txtHolidayName.Text

            ' An empty holiday name is normalised to an empty string before it is passed on.
            If Is_Empty_Value(holidayName) Then
                holidayName = ""
            Else
                holidayName &= ""
            End If

            ' Opens the holiday add form with this form as owner and passes the chosen date, both
            ' check states and the name.
            Frm_Holiday_Setting_Mgr.Open_Add_Form(Me, False, selDate, isHoliday, isWorkday, holidayName)

        Catch ex As Exception
            MsgBox("刷新公休设置出错:" & ex.Message, MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End Try
    End Sub



    '右键处理函数
    Private Sub mnuSendPhoto_Click(ByVal d As Object, ByVal e As EventArgs)
        ' Delegates to the shared sender, passing the context menu, the picture box and the label
        ' that holds the photo path.
        Call Right_Send_Family_Member(PhotoContextMenu, picMemberPhoto, lblPhotoPath)
    End Sub

    Private Sub picMemberPhoto_MouseDown(ByVal d As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Call Show_Right_Menu(Me, lblPhotoPath)
    End Sub

    '照片显示 
    Private Sub picMemberPhoto_DoubleClick(ByVal d As Object, ByVal e As EventArgs) Handles picVoucher.DoubleClick
        ' Previews the image stored under voucherRelativePath for this Member_Id, with empty
        ' strings for the four text arguments.
        Call PreViewImage(Me.voucherRelativePath, "", "", "", "", Member_Id, picMemberPhoto, lblPhotoPath, Me)
    End Sub

End Class
