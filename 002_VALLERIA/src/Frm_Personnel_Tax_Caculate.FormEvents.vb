' Computes withholding tax on a payment entered on the form. Get_Rate turns income minus insurance
' minus allowance into a taxable amount, looks up its bracket in M_Tax_Rate and writes the taxable
' amount, rate and quick deduction into the form. The confirm handler runs Get_Rate first,
' validates the inputs, and passes those three boxes to Get_Tax to get the tax and the after-tax
' amount. Clear restores the defaults, and changes to income or insurance call show_person.
Partial Public Class Frm_Personnel_Tax_Caculate
    Inherits Form

    Private Sub Get_Rate()
        Dim d() As Object
        Dim e, h, m, n, o, s, t, v As Object

        h = TextBox4.Text
        m = TextBox13.Text
        n = ComboBox1.Text
        s = TextBox12.Text
        ' Exits without touching the result boxes if any amount is non-numeric or no category is
        ' chosen, so they keep their earlier values.
        If IsNumeric(h) = False Or IsNumeric(m) = False Or IsNumeric(s) = False Or IsBlank(n) Then Exit Sub
        Try
            h = CDbl(h - m)
            ' Taxable amount: income 10000, insurance 0 and allowance 3500 give t = 6500.
            t = h - s
            ' The category text must contain "|". Without it, d(1) raises an exception, which the
            ' Catch reports in a message box.
            d = Split(n, "|")
            n = d(1)
            CursorState = CursorWait
            ' Picks the bracket with Low_Limit < t <= High_Limit, so a value equal to a limit
            ' falls in the lower bracket. Quotes in the code are doubled.
            o = "Select Tax_Rate, Quick_Deduct From M_Tax_Rate Where Tax_Code='" & Replace(n, "'", "''") & "' And Low_Limit<" & t & " And High_Limit>=" & t & ""
            rs = Qf.QueryExt(o)
            CursorState = CursorDefault
            ' If no bracket matches, the result boxes are left unchanged.
            If rs.EOF = False Then
                rs.MoveFirst()
                With Me
                    v = rs.Fields("Tax_Rate").Value
                    e = rs.Fields("Quick_Deduct").Value
                    If n = "" Then
                        ' When the code part is empty, t * 0.06 is added to the deduction, so t =
                        ' 6500 adds 390.
                        e = e * 1 + t * 0.2 * 0.3
                    End If
                    .TextBox9.Text = num(t, 4)
                    .TextBox15.Text = FormatPercent(v, 4)
                    .TextBox6.Text = num(e, 4)
                    ' Clears the tax and after-tax results so they don't show figures from an
                    ' earlier rate.
                    .TextBox10.Text = ""
                    .TextBox2.Text = ""
                End With
            End If
            rs.Close()
            rs = Nothing
            Qf.DbDisconnect()
        Catch ex As Exception
            CursorState = CursorDefault
            If rs IsNot Nothing Then
                rs.Close()
                rs = Nothing
            End If
            Qf.DbDisconnect()
            MsgBox("" & ex.Message, vbExclamation, "")
            Exit Sub
        End Try
    End Sub

    Private Sub Switch_Size() Handles cmdFoldPanel.Click
        Try
            With Button3
                ' Toggles between the expanded height 523 and the folded height 305, using
                ' Button3's caption as the state.
                If .Text = "展开>>" Then
                    .Text = "收起<<"
                    Me.Height = 523
                Else
                    .Text = "展开>>"
                    Me.Height = 305
                End If
            End With
        Catch ex As Exception
            MsgBox("" & ex.Message, vbExclamation, "")
            Exit Sub
        End Try
    End Sub

    Private Sub Frm_Personnel_Tax_Caculate_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Call Gm.Insert(Gm.Get_module_name(Me.Name), "關閉核定設定視窗")
        cls.clewind(Me)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClear.Click
        With Me
            .ComboBox1.Text = "其他給付"
            .TextBox4.Text = ""
            .TextBox13.Text = num(0, 4)
            ' The default allowance is 3500 and the default insurance is 0.
            .TextBox12.Text = num(3500, 4)
            .TextBox9.Text = ""
            .TextBox15.Text = ""
            .TextBox6.Text = ""
            .TextBox10.Text = ""
            .TextBox2.Text = ""
        End With
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Limits the income to 0 through 100000000000 before formatting it and refreshing
        ' show_person.
        clsctl.numcheck(TextBox4, 0, 100000000000)
        If IsNumeric(TextBox4.Text) Then clsctl.fin0(TextBox4)
        Call show_person()
    End Sub

    Private Sub TextBox12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        clsctl.numcheck(TextBox12, 0, 100000000000)
        If IsNumeric(TextBox12.Text) = False Then Exit Sub
        clsctl.fin0(TextBox12)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIncomeAfterTax.TextChanged
        ' Any change to the after-tax result sends focus back to the income box.
        TextBox4.Focus()
    End Sub

    Private Sub TextBox13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInsuranceAmt.TextChanged
        Call show_person()
    End Sub

    Private Sub TextBox4_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIncomeAmt.GotFocus
        cls.SetFocusStyle(TextBox4, FocusStyle())
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdConfirm.Click
        Dim h, m As Object
        Dim n, o, s, t As String
        Dim v As Double

        ' Refreshes the taxable amount, rate and deduction boxes that are read below.
        Call Get_Rate()
        With Me
            o = .ComboBox1.Text
            n = .TextBox4.Text
            s = .TextBox13.Text
            t = .TextBox12.Text
            m = .TextBox15.Text
            If IsBlank(o) Then
                MsgBox("不能有小數點超過二位以上" + vbNewLine + "請重新輸入資遣費給付總額", vbExclamation, "錯誤")
                .ComboBox1.Focus()
                .ComboBox1.DroppedDown = True
                Exit Sub
            End If
            If IsNumeric(n) = False Then
                MsgBox("資料庫找不到該單位單位資料", vbExclamation, "提示")
                .TextBox4.Text = ""
                .TextBox4.Focus()
                Exit Sub
            End If
            If IsNumeric(s) = False Then
                MsgBox("不能有小數點超過二位以上" + vbNewLine + "請重新輸入", vbExclamation, "錯誤")
                .TextBox13.Text = 0
                .TextBox13.Focus()
                Exit Sub
            End If
            If IsNumeric(t) = False Then
                MsgBox("不能有小數點超過二位以上" + vbNewLine + "請重新輸入", vbExclamation, "錯誤")
                .TextBox12.Text = ""
                .TextBox12.Focus()
                Exit Sub
            End If
            ' Income must cover allowance plus insurance. With allowance 3500 and insurance 500,
            ' any income below 4000 is rejected.
            v = CDbl(t) * 1 + CDbl(s) * 1
            If CDbl(n) * 1 < v * 1 Then
                MsgBox("超過應給付之資遣費總額,請重新輸入", vbExclamation, "提示")
                .TextBox4.Text = ""
                .TextBox4.Focus()
                Exit Sub
            End If
            ' Turns the percent text back into a fraction, so "20.0000%" becomes 0.2.
            If InStr(m, "%") > 0 Then
                m = CDbl(Strings.Left(m, Len(m) - 1)) / 100
            End If
            h = Get_Tax(.TextBox9.Text, m, .TextBox6.Text)
            .TextBox10.Text = num(h, 4)
            ' After-tax amount is income minus insurance minus tax. With income 10000, insurance 0
            ' and tax 300, this gives 9700.
            .TextBox2.Text = num(CDbl(n) - CDbl(s) - h, 4)
        End With
    End Sub

    Private Sub Frm_Personnel_Tax_Caculate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Logs the form opening before init sets up the controls.
        Call Gm.Insert(Gm.Get_module_name(Me.Name), "資遣費給付總額")
        init()
    End Sub

    Private Sub Frm_Personnel_Tax_Caculate_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Positions the form each time it is activated, using the income box.
        clsctl.fromposition(Me, TextBox4, 0, 0)
    End Sub
End Class
