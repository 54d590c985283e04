' Event handlers of a partial form, each passing a click or text change to another routine of the
' form. No Handles clauses appear here, so they run only when wired elsewhere. The delete handler
' alone checks conditions before acting.
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class Frm_Finance_Budget_Mgr
    Inherits System.Windows.Forms.Form

    Private Sub btnMatch_Click(ByVal sender As Object, ByVal e As EventArgs)
        MatchCardType(Me.Cbo_Card_Type)
    End Sub


    Private Sub cbo_Dept_Name_Son_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        Call rTBPrint()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Add_ItemNew()
    End Sub

    Private Sub Btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Select Case True tests the cases in order and the first true one wins. The allow check
        ' runs before the rights check, and the delete runs only if both pass.
        Select Case True
            Case Not Btn_Is_ALLOW_IT()
                MsgBox(FRM_BASE_CLASS_MDI.MRDPBSCLT(4455), MsgBoxStyle.Exclamation, FRM_BASE_CLASS_MDI.MRDPBSCLT(4467))
                ' Only the allow failure resets the allow state.
                Btn_Allow_Reset()
            Case Not User_Rights.User_Cmd_Operation_Allowed(Btn_Delete.Name, Me.Name)
                MsgBox(FRM_BASE_CLASS_MDI.MRDPBSCLT(4423), MsgBoxStyle.Exclamation, FRM_BASE_CLASS_MDI.MRDPBSCLT(4441))
            Case Else
                ' The data view is built before DeleteRecord runs.
                DataViewTable()
                DeleteRecord()
        End Select
    End Sub
    Private Sub btn_search_Click(sender As Object, e As EventArgs)
        Call rTBPrint()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkClickedEventArgs)
        ' Passes the clicked link's text, not the label's whole text.
        Call Add_ItemLBX(e.LinkText)
    End Sub
End Class
