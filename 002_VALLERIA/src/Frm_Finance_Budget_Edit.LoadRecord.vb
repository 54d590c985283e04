' Shows a form for entering a new budget record or viewing an existing one. On Load, Init fills
' the lists. It then branches on m_Code. If m_Code is non-empty, it locks the date, status,
' subject and save controls and calls LookData. If m_Code is empty, it resets every field for a
' new entry. LookData fetches one pipe-delimited row by m_Code and maps its parts onto the
' controls by position. So m_Code must be set before the form loads.
Partial Public Class Frm_Finance_Budget_Edit
    Inherits Form

    ''' <summary>
    ''' Key of the budget record to show. An empty value selects new-record mode in Init.
    ''' </summary>
    Dim m_Code As String
    Dim m_Money As Double
    Dim m_AuditStatusID As String


#Region "Functions"
    ''' <summary>
    ''' LoadLists runs first so that list controls hold their items before any field values are set.
    ''' </summary>
    Private Sub Init() Handles MyBase.Load
        LoadLists()

        ' In edit mode, Enter triggers Cancel, because the Save button is disabled.
        If Not AppTools.StrFunc.IsEmpty(m_Code) Then
            With Me
                .Text = "修改预算"
                .Dtp_BgDate.Enabled = False
                .RadioStatus2.Enabled = False
                .RadioStatus0.Enabled = False
                .RadioStatus1.Enabled = False
                .Txt_Subject.Enabled = False
                .Btn_save.Enabled = False
                .Btn_SelectSubject.Enabled = False
                .AcceptButton = .btn_Cancel
            End With
            LookData()
        Else
            With Me
                .Text = "新增预算"
                .Dtp_BgDate.Value = Today
                .RadioStatus1.Checked = True
                .RadioStatus2.Checked = False
                .RadioStatus0.Checked = False
                ' Called after the default radio choice so that any status-dependent display
                ' matches it.
                RefreshStatus()
                .Txt_BgMoney.Text = ""
                .Txt_Code.Text = ""
                .Txt_Subject.Text = ""
                .Txt_Bzr.Text = ""
                .Txt_BgYear.Text = ""
                .CheckZf.Checked = False
                .CheckValid.Checked = True
                .Txt_BgBm.Text = ""
                .txt_BgDesc.Text = ""
                .Txt_Remark.Text = ""
                .Txt_Memo.Text = ""
                .Dtp_BgDate.Enabled = True
                .RadioStatus2.Enabled = True
                .RadioStatus0.Enabled = True
                .RadioStatus1.Enabled = True
                .Txt_Subject.Enabled = True
                .Btn_save.Enabled = True
                .Btn_SelectSubject.Enabled = True
                .AcceptButton = .Btn_save
            End With
        End If

        ' The form opens on the first tab in both modes.
        TabControl1.SelectTab(0)
    End Sub
    Private Sub LookData()

        Dim ss As String
        Dim Data() As Object
        Try

            ' For an unknown key, the form warns and closes without filling any controls.
            If AppData.Globals.Db.In_Db(TableBudget, KeyBudget, m_Code) = False Then
                MsgBox("该预算记录不存在!", 48 + 0, Title)
                Me.Close()
                Exit Sub

            Else

                ss = AppData.Globals.Db.GetInfo(TableBudget, KeyBudget, FieldsBudget, m_Code)
                ' Parts by position: 2 is the item code, 3 the amount, 4 the status text, 5 the
                ' date, 7 the member ID, 8 the year, 9 the valid flag, 10 the CheckZf source, and
                ' 11 to 14 free text. A row with fewer than 15 parts throws, and the Catch below
                ' handles it.
                Data = Split(ss, "|")

                With Me
                    .Dtp_BgDate.Value = Data(5)

                    ' A status text matching none of the three cases leaves the radio buttons
                    ' unchanged.
                    Select Case Data(4)
                        Case "待审核"
                            .RadioStatus1.Checked = False
                            .RadioStatus2.Checked = False
                            .RadioStatus0.Checked = True
                        Case "已审核"
                            .RadioStatus1.Checked = False
                            .RadioStatus2.Checked = True
                            .RadioStatus0.Checked = False
                        Case "未审核"
                            .RadioStatus1.Checked = True
                            .RadioStatus2.Checked = False
                            .RadioStatus0.Checked = False
                    End Select

                    RefreshStatus()
                    .Txt_BgMoney.Text = AppTools.StrFunc.FormatNum(Data(3), 4)
                    ' Keeps the raw amount, while the textbox shows it formatted to 4 decimals.
                    m_Money = Data(3)
                    .Txt_Code.Text = Data(2)
                    .Txt_Subject.Text = ItemTable.Get_Item_Name(Data(2))
                    m_AuditStatusID = AppData.Globals.Members.Get_Member_Name(Data(7))
                    .Txt_Bzr.Text = m_AuditStatusID
                    .Txt_BgYear.Text = Data(8)

                    ' The mapping is inverted: a stored True clears CheckZf, and any other value
                    ' checks it.
                    If Data(10) = True Then
                        Me.CheckZf.Checked = False
                    Else
                        Me.CheckZf.Checked = True
                    End If

                    .CheckValid.Checked = Data(9)
                    .Txt_BgBm.Text = Data(11)
                    .txt_BgDesc.Text = Data(12)
                    .txt_签收.Text = Data(13)
                    .Txt_Memo.Text = Data(14)
                End With

            End If

        Catch ex As Exception
            ' Any conversion or lookup error lands here, leaving the form open with only the
            ' fields set so far.
            MsgBox("查询出错!错误信息:" & ex.Message, 48 + 0, Title)

        End Try

    End Sub

#End Region
End Class
