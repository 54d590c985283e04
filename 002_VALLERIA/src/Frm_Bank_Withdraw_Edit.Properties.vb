' Partial form that keeps a withdrawal id and a parent-form reference, and fills the big-amount
' box from the typed amount. SearchBigMoney first checks the tip label's text, so whatever
' ClearText or an earlier call left there decides the next run.
Partial Public Class Frm_Bank_Withdraw_Edit
    Inherits System.Windows.Forms.Form

    '定义窗体的父程序
    Public Property WithdrawId As String
    Public Property MyParentForm As Object
        Get
            Return My_Parent_Form
        End Get
        Set(ByVal value As Object)
            My_Parent_Form = value
        End Set
    End Property

    Private Sub ClearText()
        ' 清除界面上信息
        LabelTip.Text = StringPool.GetString(348102)
        txtBigMoney.Text = ""
    End Sub

    Private Sub SearchBigMoney()
        Dim MNumber As String
        Dim FNumber As String
        Try
            MNumber = txtMoney.Text
            FNumber = LabelTip.Text
            txtBigMoney.Text = ""
            ' For this pooled label text, the call only swaps the label text and leaves the box
            ' empty.
            If FNumber = StringPool.GetString(348114) Then
                LabelTip.Text = StringPool.GetString(348122)
                Exit Sub
            End If
            ' Non-numeric input returns with the box already cleared.
            If IsNumeric(MNumber) = False Then
                Exit Sub
            End If
            txtBigMoney.Text = MNumber
            ADOClass.MsgText(txtBigMoney)
            LabelTip.Text = StringPool.GetString(348134)
        Catch ex As Exception
            MsgBox("金额中文大写：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

End Class
