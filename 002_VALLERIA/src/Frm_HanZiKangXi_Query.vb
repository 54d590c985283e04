''' <summary>
''' Looks up a character typed into txtHanZi in the 康熙字典部首索引 table and shows its 笔顺编号 in txtLu and
''' its 内容 in txtContent. Loading and closing the form record "Opened" and "Closed" against its
''' module name in dCollection, and closing also resets the window state. Each query sets LishJilu
''' to the KangXi value only around the database call, then closes the recordset and disconnects.
''' </summary>
Public Class Frm_HanZiKangXi_Query

    Private Sub Frm_Search_Disposed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myModule.dCollection.Insert(myModule.dCollection.Get_module_name(Me.Name), "Closed")
        Call WindowState_Reset(Me)
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myModule.dCollection.Insert(myModule.dCollection.Get_module_name(Me.Name), "Opened")
        Call Me.ClearAll()

    End Sub

    Private Sub CmdQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdQuery.Click
        Dim TempData As Object
        Dim TempLu As Object
        Dim mSQL As Object
        Dim xName As Object
        Dim EOFFlag As Boolean

        txtContent.Text = ""
        txtLu.Text = ""
        TempLu = ""
        TempData = ""

        xName = txtHanZi.Text

        ' When Check_HanZi returns True, the lookup stops with a warning and both result boxes
        ' stay empty.
        EOFFlag = Check_HanZi(xName)
        If EOFFlag = True Then
            MsgBox("数据库尚未建立...", MsgBoxStyle.Exclamation, "提示")
            txtHanZi.Focus()
            Exit Sub
        End If

        LishJilu = LishChaxun_HANZI_KangXi

        ' Single quotes are doubled, so the input a'b becomes the SQL literal 'a''b'.
        mSQL = "select 笔顺编号, 内容 from 康熙字典部首索引 where 字形 = '" & Replace(CStr(xName), "'", "''") & "' "

        rs = myConn.QueryExt(mSQL)

        LishJilu = LishChaxun_None

        ' Only the first matching row is read; with no match both result boxes stay empty.
        EOFFlag = Not rs.EOF
        If EOFFlag = True Then
            TempLu = rs.Fields.Item("笔顺编号").Value
            TempData = rs.Fields.Item("内容").Value
        End If

        rs.Close()

        rs = Nothing

        myConn.DbDisconnect()

        txtLu.Text = TempLu
        txtContent.Text = TempData

    End Sub

    Private Sub ClearAll()
        With Me
            .txtHanZi.Text = ""
            .txtContent.Text = ""
            .txtLu.Text = ""
        End With
    End Sub

    Private Sub Frm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Each time the form is activated, the cursor goes back to the input box.
        Call Me.txtHanZi.Focus()
    End Sub

    Private Sub CmdClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClear.Click
        With Me
            .txtHanZi.Text = ""
            .txtLu.Text = ""
            .txtContent.Text = ""
        End With
    End Sub
End Class
