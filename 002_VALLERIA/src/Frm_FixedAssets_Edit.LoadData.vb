' Prepares the fixed-asset form in one of two modes, chosen by whether sAssetID holds text. In
' edit mode it locks the income date and category, hides the add-only controls and loads the
' stored record through GetData. In add mode it blanks every input and enables adding. GetData
' first checks that the key exists, then fetches one pipe-delimited record and copies its fields
' into the controls by position. Both paths refresh depreciation, then UpdateButtons runs and the
' first tab is selected, so sAssetID must be set before InitializeFormState is called.
Partial Public Class Frm_FixedAssets_Edit
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Empty text means a new asset is being added; any other value is the key of the record to
    ''' edit.
    ''' </summary>
    Private sAssetID As String
    ''' <summary>
    ''' Keeper display name, resolved from the member key in field 5 of the loaded record.
    ''' </summary>
    Private sMemberName As String


    Private Sub InitializeFormState()
        FillCombos()
        If Not IsEmptyText(sAssetID) Then
            With Me
                .Text = ""
                ' In edit mode the income date and category cannot be changed, and btn_Save
                ' becomes the Enter-key default.
                .dtp_Asset_Income_Date.Enabled = False
                .cmb_Assets_Category.Enabled = False
                .chk_ContinueAdd.Checked = False
                .chk_ContinueAdd.Visible = False
                .btn_Edit.Visible = True
                .btn_Clear.Visible = False
                .btn_Reset.Visible = False
                .btn_Add.Enabled = False
                .btn_SaveAndNew.Enabled = False
                .AcceptButton = .btn_Save
            End With
            ' Runs after the controls are locked; if the record is missing the form closes, but
            ' UpdateButtons and the tab selection below still execute.
            GetData()
        Else
            With Me
                .Text = ""
                .dtp_Asset_Buy_Date.Value = Today
                .dtp_Asset_Income_Date.Value = Today
                .txt_Asset_ID.Text = ""
                .cmb_Assets_Category.Text = ""
                .txt_Asset_Amount.Text = ""
                .txt_Asset_Type.Text = ""
                .txt_Asset_Keeper.Text = ""
                .txt_Asset_Check.Text = ""
                .chk_Asset_Buy_Date.Checked = False
                .txt_Asset_Property.Text = ""
                .txt_LiFuCompany.Text = ""
                .txt_Asset_Factory.Text = ""
                .txt_Asset_Sale.Text = ""
                .txt_Asset_Note.Text = ""
                .cmb_Voucher.Text = ""
                .txt_Asset_Name.Text = ""
                .dtp_Asset_Income_Date.Enabled = True
                .cmb_Assets_Category.Enabled = True
                .txt_Asset_HeTonggong.Text = ""
                .pic_Photo.ImageLocation = ""
                ' Clearing the stored voucher path keeps a previous entry's image from being saved
                ' with the new asset.
                voucherRelativePath = ""
                .chk_ContinueAdd.Checked = False
                .chk_ContinueAdd.Visible = True
                .btn_Edit.Visible = False
                .btn_Clear.Visible = True
                .btn_Reset.Visible = True
                .btn_Add.Enabled = True
                .btn_SaveAndNew.Enabled = True
                .AcceptButton = .btn_Add
            End With
            ' Depreciation is recalculated from the blank inputs; in edit mode GetData does this
            ' after filling the fields.
            UpdateDepreciation()
        End If
        UpdateButtons()

        Me.TabControl1.SelectTab(0)
    End Sub

    Private Sub GetData()
        Dim MyRs() As Object = Nothing
        Dim sInfo As String = Nothing
        Dim AssetImageLocation As String = Nothing
        Try
            ' Return after Close stops the field mapping when the key is not found.
            If Not gSQL.In_Db(TableFixedAssets, KeyFixedAssets, sAssetID) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Close()
                Return
            End If
            sInfo = gSQL.GetInfo(TableFixedAssets, KeyFixedAssets, FieldsFixedAssets, sAssetID)
            ' The fields are read by index, up to index 16, so a record with fewer than 17 fields
            ' throws and falls into the Catch.
            MyRs = Split(sInfo, "|")
            With Me
                .dtp_Asset_Income_Date.Value = MyRs(7)
                .txt_Asset_ID.Text = MyRs(8)
                ' The combo shows the key joined to its name, e.g. key 03 becomes "03-" followed
                ' by the category name.
                .cmb_Assets_Category.Text = MyRs(0) & "-" & gCategory.Get_Category_Name(MyRs(0))
                .txt_Asset_Amount.Text = MyRs(6)
                .txt_Asset_Type.Text = MyRs(2)
                sMemberName = gMember.Get_Member_Name(MyRs(5))
                .txt_Asset_Keeper.Text = sMemberName
                .txt_Asset_Check.Text = MyRs(4)
                .txt_Asset_Property.Text = MyRs(10)
                ' The buy date is optional: a non-date value shows today with the checkbox
                ' cleared.
                If IsDate(MyRs(9)) Then
                    .dtp_Asset_Buy_Date.Value = MyRs(9)
                    .chk_Asset_Buy_Date.Checked = True
                Else
                    .dtp_Asset_Buy_Date.Value = Today
                    .chk_Asset_Buy_Date.Checked = False
                End If
                .txt_LiFuCompany.Text = MyRs(3)
                .txt_Asset_Factory.Text = MyRs(11)
                .txt_Asset_Sale.Text = MyRs(12)
                .txt_Asset_Note.Text = MyRs(13)
                .cmb_Voucher.Text = MyRs(14)
                .txt_Asset_Name.Text = MyRs(15)
                .txt_Asset_HeTonggong.Text = ""
                ' The relative path is kept for saving, while the picture box gets the full path.
                voucherRelativePath = MyRs(16)
                AssetImageLocation = GetFullPath(MyRs(16))
                .pic_Photo.ImageLocation = AssetImageLocation
            End With
            UpdateDepreciation()

        Catch ex As Exception
            ' Any failure, such as field 7 not converting to a date, is reported with the
            ' exception text and the form stays open.
            MsgBox("无法获得资产信息！" & ex.Message, MsgBoxStyle.Exclamation, "VALLERIA")
        End Try
    End Sub
End Class
