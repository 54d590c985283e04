' Prepares the family member edit form either to edit a stored record or to take a new one.
' InitData resets lists, options and flags. When Member_Id is set, it calls ShowMemberInfo to load
' that record, then picks which controls show based on whether txtInfo6 came back blank. Otherwise
' it clears every input and enables the add buttons. ShowMemberInfo reads one pipe-delimited row
' and copies its fields into controls by position, closing the form if the key is not found.
Imports System.Management
Imports DataAccess
Imports Tools
Partial Public Class Frm_Family_Member_Edit
    Inherits System.Windows.Forms.Form

#Region "属性"
    ''' <summary>
    ''' ini12 and wstrSp_Name keep the loaded values of fields 1 and 5; blnSp stays False while
    ''' InitData fills the controls.
    ''' </summary>
    Private ini12 As String, wstrSp_Name As String, blnSp As Boolean
    Private blnHideAll As Boolean
#End Region


    Private Sub InitData()
        Dim strCheck As String
        ini12 = ""
        PrepareLists()
        blnSp = False
        chkOption1.Checked = False
        chkOption2.Checked = False
        PrepareOptions()
        cboAlternate.Text = ""
        blnHideAll = True
        ' A non-blank Member_Id means edit mode; the record is loaded before any visibility is
        ' decided.
        If Not Utility.IsBlank(Member_Id) Then
            ShowMemberInfo()
            With Me
                .Text = ""
                .btnAdd.Enabled = False
                .btnAddNext.Enabled = False
                strCheck = txtInfo6.Text
                ' A blank txtInfo6 shows the info 6/7 inputs and hides the alternate selector. A
                ' filled one reverses this and clears blnHideAll.
                If Utility.IsBlank(strCheck) Then
                    .txtInfo6.Visible = True
                    .txtInfo7.Visible = True
                    .lblInfo7.Visible = True
                    .lblInfo6Title.Visible = True
                    .lblInfo7Title.Visible = True
                    .lblInfo7bTitle.Visible = True
                    .lblAlternate.Visible = False
                    .cboAlternate.Visible = False
                    .btnAlternate.Visible = False
                Else
                    .txtInfo6.Visible = False
                    .txtInfo7.Visible = False
                    .lblInfo7.Visible = False
                    .lblInfo6Title.Visible = False
                    .lblInfo7Title.Visible = False
                    .lblInfo7bTitle.Visible = False
                    .lblAlternate.Visible = True
                    .cboAlternate.Visible = True
                    .btnAlternate.Visible = True
                    blnHideAll = False
                End If
                ' Edit mode hides chkExtra and always shows pnlExtra; new-entry mode does the
                ' opposite.
                .chkExtra.Checked = False
                .chkExtra.Visible = False
                .pnlExtra.Visible = True
                ' Enter triggers Save when editing, but Add for a new entry.
                .AcceptButton = .btnSave
            End With
        Else
            With Me
                .Text = ""
                .txtOther1.Text = ""
                .txtOther2.Text = ""
                .txtOther3.Text = ""
                .txtOther4.Text = ""
                .txtOther5.Text = ""
                .txtName.Text = ""
                .txtInfo2.Text = ""
                .txtOther6.Text = ""
                .txtOther7.Text = ""
                .txtInfo5.Text = ""
                .txtInfo3.Text = ""
                .dtpDate.Value = Today
                .txtInfo8.Text = ""
                .chkInfo9.Checked = False
                .txtInfo10.Text = ""
                .txtInfo11.Text = ""
                .txtInfo12.Text = ""
                .txtInfo13.Text = ""
                .btnAdd.Enabled = True
                .btnAddNext.Enabled = True
                .txtInfo6.Text = ""
                .txtInfo7.Text = ""
                .lblInfo7.Text = ""
                .txtInfo6.Visible = True
                .txtInfo7.Visible = True
                .lblInfo7.Visible = True
                .cboAlternate.Visible = False
                .lblInfo6Title.Visible = True
                .lblInfo7Title.Visible = True
                .lblInfo7bTitle.Visible = True
                .lblAlternate.Visible = False
                .btnAlternate.Visible = False
                .txtVoucher.Text = ""
                .picVoucher.ImageLocation = ""
                ' Clearing the stored relative path keeps a voucher from an earlier record out of
                ' a new entry.
                voucherRelativePath = ""
                .chkExtra.Checked = False
                .chkExtra.Visible = True
                .pnlExtra.Visible = False
                .AcceptButton = .btnAdd
            End With
        End If
        ' blnSp turns True only after every control has been filled, in both modes.
        blnSp = True
        UpdateDateInfo()
        tabMain.SelectTab(0)
    End Sub

    Private Sub ShowMemberInfo()
        Dim arrInfo() As Object
        Dim strItem7 As String = ""
        Dim strItem6 As String = ""
        Dim strInfo As String
        Dim strImagePath As String
        Try
            ' For a missing key, warn and close the form without filling anything.
            If Not DbModule.In_Db(TableFamily, KeyFamily, Member_Id) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Close()
                Exit Sub
            End If
            strInfo = DbModule.GetInfo(TableFamily, KeyFamily, FieldsFamily, Member_Id)
            ' Fields are read by index 1 to 14 in FieldsFamily order; index 0 is not used. A short
            ' row raises an index error that the Catch reports.
            arrInfo = Split(strInfo, "|")
            txtName.Text = CStr(arrInfo(1))
            ini12 = CStr(arrInfo(1))
            txtInfo2.Text = CStr(arrInfo(2))
            txtInfo5.Text = CStr(arrInfo(5))
            wstrSp_Name = CStr(arrInfo(5))
            txtInfo3.Text = CStr(arrInfo(3))
            dtpDate.Value = CDate(arrInfo(4))
            UpdateDateInfo()
            strItem6 = CStr(arrInfo(6))
            strItem7 = CStr(arrInfo(7))
            ' A blank field 6 also blanks field 7, for example "" and "X" both become "".
            If Utility.IsBlank(strItem6) Then
                strItem6 = ""
                strItem7 = ""
            End If
            txtInfo6.Text = strItem6
            If Utility.IsBlank(strItem7) Then
                strItem7 = ""
            End If
            txtInfo7.Text = strItem7
            lblInfo7.Text = strItem7
            txtInfo8.Text = CStr(arrInfo(8))
            ' The checkbox shows the inverse of the stored flag: stored True leaves it unchecked.
            If arrInfo(9) = True Then
                chkInfo9.Checked = False
            Else
                chkInfo9.Checked = True
            End If
            txtInfo10.Text = CStr(arrInfo(10))
            txtInfo11.Text = CStr(arrInfo(11))
            txtInfo12.Text = CStr(arrInfo(12))
            txtInfo13.Text = CStr(arrInfo(13))
            txtVoucher.Text = ""
            ' The relative path is kept as stored, while the picture box gets the full path
            ' resolved by Utility.GetFullPath.
            voucherRelativePath = CStr(arrInfo(14))
            strImagePath = CStr(Utility.GetFullPath(CStr(arrInfo(14))))
            picVoucher.ImageLocation = strImagePath
        Catch ex As Exception
            ' Any failure, such as CDate rejecting field 4, is shown as a message, and the form
            ' stays open with whatever was already filled.
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

End Class
