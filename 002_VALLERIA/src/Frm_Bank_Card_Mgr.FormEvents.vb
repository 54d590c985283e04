' Handles the events of the bank card management form and hands most of the work to helper
' routines. On load, the form takes the main form's icon, records an entry, runs the initial
' search and builds the UI. It then locks user controls and turns on scrolling for two split
' containers. The print button checks registration, then the user's right, before it passes the
' print document and grid to the progress bar form. The query button prepares the view table and
' then loads data from the database.
Imports ET_JXC_FENDETRA20150110.Public_Sub

Partial Public Class Frm_Bank_Card_Mgr
    Inherits System.Windows.Forms.Form

    Private Sub MnuRTBPaste_Click(ByVal d As Object, ByVal e As System.EventArgs)
        SetRTFControl(rtb())
    End Sub

    Private Sub MnuRTBCut_Click(ByVal d As Object, ByVal e As System.EventArgs)
        CutRTFControl(rtb())
    End Sub

    Private Sub BtnPrint_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles DataToolOutData.Click
        Dim h As Frm_ProcessBar
        Dim m As Boolean
        ' Registration is checked first. An unregistered user gets the warning and the
        ' registration prompt, and the method returns before any rights check or output.
        m = Not User_Services.IsRegistered()
        If m Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            User_Services.ShowRegister()
            Return
        End If
        ' The right is looked up by the button's name and this form's name, so renaming either
        ' changes which permission applies.
        m = Not UserRight.User_Cmd_Operation_Allowed(BtnPrint.Name, Me.Name)
        If m Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Return
        End If
        ' The default My.Forms instance is set up through h and then passed to ShowProcessBar, so
        ' the same form gets the document and grid.
        h = My.Forms.Frm_ProcessBar
        h.OutObj = PrintDoc
        h.vsgrid = DataGrid
        ShowProcessBar(My.Forms.Frm_ProcessBar)
        ' Only the local reference is cleared; the default form instance is left as it is.
        h = Nothing
    End Sub

    Private Sub FrmClose_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles DataToolCloseForm.Click
        Me.Close()
    End Sub

    Private Sub MnuOPEN_Click(ByVal d As Object, ByVal e As System.EventArgs)
        OpenSaveROTDlg()
    End Sub

    Private Sub FormCheckClose(ByVal d As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        FormtoCheckClose()
    End Sub

    Private Sub NewsearchSTRClick(ByVal d As Object, ByVal e As System.EventArgs) Handles CmdQuery.Click
        DataViewTable()
        GetDataFromDb()
    End Sub

    Private Sub PgGrid_Rev(ByVal d As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim myitem As SplitContainer = Nothing
        Dim BaseItems As SplitContainer = Nothing
        ' Any exception stops the remaining load steps and shows its message in a warning box. The
        ' form still finishes loading.
        Try
            Me.Icon = My.Forms.Frm_Main.Icon
            mysql.Insert(mysql.Get_module_name(Me.Name), "添加新信息")
            Ado_Search_Click()
            InitMainUi()
            ' Control locking runs after the search and UI setup.
            User_Services.Lock_User_Control(Me)
            AutoScroll = True
            ' Each split container returned by the init helpers gets scrolling on both panels, and
            ' its local reference is dropped right after.
            myitem = InitMyItems()
            myitem.Panel1.AutoScroll = True
            myitem.Panel2.AutoScroll = True
            myitem = Nothing
            BaseItems = InitBaseItems()
            BaseItems.Panel1.AutoScroll = True
            BaseItems.Panel2.AutoScroll = True
            BaseItems = Nothing
        Catch ex As Exception
            MsgBox("错误，原因：" + ex.Message, MsgBoxStyle.Exclamation, "错误")
        End Try
    End Sub

    Private Sub GNBasic_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles CmdReset.Click
        Ado_Search_Click()
    End Sub

    Private Sub MnuRTBCopy_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles ToolStripMenuCopy.Click
        rtb().Copy()
    End Sub

    Private Sub MnuRTBSelAll_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles ToolStripMenuSelectAll.Click
        rtb().SelectAll()
    End Sub

    Private Sub font_menu_Click(ByVal d As Object, ByVal e As System.EventArgs)
        SetRTFFont(rtb())
    End Sub

    Private Sub TsbRTBPaste_Click(ByVal d As Object, ByVal e As System.EventArgs)
        SetRTFControl(rtb())
    End Sub

    Private Sub TsbRTBCut_Click(ByVal d As Object, ByVal e As System.EventArgs)
        CutRTFControl(rtb())
    End Sub

    Private Sub MnuItemAddGoods_Click(ByVal d As Object, ByVal e As System.EventArgs)
        AddGoodsFromStockSelDlg()
    End Sub

    Private Sub MnuItemAddGoodsbatch_Click(ByVal d As Object, ByVal e As System.EventArgs)
        AddGoodsFromStockSelDlg_Multisel()
    End Sub

    Private Sub TabLLoadingcontrol_Link_Clicked(ByVal d As Object, ByVal e As LinkClickedEventArgs) Handles rtbDataView.LinkClicked
        ' The clicked link text goes unchanged to the shared hyperlink handler.
        User_Services.hyperLinkOperator(e.LinkText)
    End Sub
End Class
