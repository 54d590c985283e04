''' <summary>
''' Form that mirrors the amount typed in txtAmt into txtAmtConverted on every text change, filling
''' it with CAcc.ToUpperMoney's result for numeric input and blanking it otherwise. Leaving txtAmt
''' runs CAcc.CheckAcc, with CAcc.SetAcc only on success. Activation and closing each record an
''' entry through the shared GetIniFile instance.
''' </summary>
Public Class Frm_RMB_Convert_To_Upper

    Private Sub txtAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAmt.TextChanged
        GetAmtConverted()
    End Sub

    Private Sub GetAmtConverted()

        ' Declared as Object so one variable holds the input, then the converted value or an empty
        ' string.
        Dim strAmt As Object = txtAmt.Text
        ' IsNumeric rejects empty text, so clearing txtAmt also clears the output.
        If IsNumeric(strAmt) Then
            strAmt = CAcc.ToUpperMoney(strAmt)
        Else
            strAmt = ""
        End If
        txtAmtConverted.Text = strAmt

    End Sub

    Private Sub Frm_RMB_Convert_To_Upper_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        GetIniFile.GetIniFileInstance.Insert(GetIniFile.GetIniFileInstance.Get_module_name(Me.Name), "Close_Time")
        cCommonFun.RemoveFromList(Me)
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub CmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClear.Click
        ' This raises TextChanged, which already blanks txtAmtConverted.
        txtAmt.Text = ""
        txtAmtConverted.Text = ""
    End Sub

    Private Sub txtAmt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAmt.Leave
        ' The bounds are 0 and 10 ^ 13, a Double equal to 1E13.
        Dim acc As Boolean = CAcc.CheckAcc(txtAmt, 0, 10 ^ 13)
        If acc Then
            CAcc.SetAcc(txtAmt)
        End If
    End Sub

    Private Sub Frm_RMB_Convert_To_Upper_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        GetIniFile.GetIniFileInstance.Insert(GetIniFile.GetIniFileInstance.Get_module_name(Me.Name), "GotFocus_Ctrl")
    End Sub

    Private Sub txtAmt_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAmt.DoubleClick
        CAcc.ShowNumPad(Me, txtAmt, gbRMB.Top, gbRMB.Left)
    End Sub

    Private Sub btnNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumber.Click
        CAcc.ShowNumPad(Me, txtAmt, gbRMB.Top, gbRMB.Left)
    End Sub

    Private Sub Frm_RMB_Convert_To_Upper_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtAmt.Focus()
    End Sub
End Class
