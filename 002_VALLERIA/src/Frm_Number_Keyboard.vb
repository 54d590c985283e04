''' <summary>
''' A numeric keypad and small calculator form that writes straight into a TextBox supplied by the
''' caller. Digit and point keys go through Send_Value_To_Goal, which appends to the box text.
''' Operator keys go through n_Plus_Times_By_Subtrac, which keeps a running result d, a pending
''' operator k and an operand x across presses. The flag bClick, set after an operator, makes the
''' next digit start a fresh number, and iClick counts consecutive "=" presses so the last operation
''' can be repeated. The caller must assign NumberTextBox, and may set xPos and yPos, before the
''' form loads; on closing, a numeric value is rounded to four decimals.
''' </summary>
Public Class Frm_Number_Keyboard

    ''' <summary>
    ''' Every key handler reads and writes this box directly, so it must be assigned through
    ''' NumberTextBox before any key is pressed.
    ''' </summary>
    Private NumberTextBox1 As TextBox

    ''' <summary>
    ''' 给数字键盘赋值
    ''' </summary>
    Public Property NumberTextBox() As TextBox
        Get
            Return Me.NumberTextBox1
        End Get
        Set(ByVal Value As TextBox)
            Me.NumberTextBox1 = Value
        End Set
    End Property

    ''' <summary>
    ''' 向键盘输入框传值
    ''' </summary>
    ''' <param name="s_value">数字/小数点</param>
    Public Sub Send_Value_To_Goal(s_value As Object)
        Dim n_Flag As Boolean
        Dim s_Str As String = ""
        Dim v_Old_Value
        Dim v_New_Value
        Try
            v_New_Value = ""
            v_Old_Value = Me.NumberTextBox1.Text

            ' Right after an operator key the box still shows the previous result, so it is
            ' dropped and the entry restarts from 0; clearing bClick means only the first digit
            ' does this.
            If bClick Then
                v_Old_Value = 0
                bClick = False
            End If

            s_Str = s_value.ToString

            '已有小数点时不能再输入新的小数点
            If s_Str = "." Then
                If InStr(v_Old_Value, s_Str) > 0 Then
                    Exit Sub
                End If
            End If

            If IsNumeric(v_Old_Value) Then
                '原数值为0且无小数点时，新输入的数字替换原数值
                n_Flag = v_Old_Value = 0 And InStr(v_Old_Value, ".") <= 0 _
                        And Not (s_Str = ".")
                ' Example: box "0" and key 5 gives "5" rather than "05", while key "." still gives
                ' "0."; this is also why the 00 key leaves a zero box at "0".
                If n_Flag Then
                    v_Old_Value = ""
                End If
            End If

            v_New_Value = v_Old_Value & s_Str
            Me.NumberTextBox1.Text = v_New_Value
            ' Typing a digit ends any run of "=" presses, so the next "=" captures the newly typed
            ' operand.
            iClick = 0
        Catch ex As Exception
            MsgBox("错误提示" & ex.Message, MsgBoxStyle.Exclamation, "系统提示")
        End Try
    End Sub

    ''' <summary>
    ''' Screen position applied to the form on Load.
    ''' </summary>
    Public xPos As Integer
    Public yPos As Integer
    ''' <summary>
    ''' Running result: the left operand for the next pending operator.
    ''' </summary>
    Private d As Double
    ''' <summary>
    ''' Pending operator, applied on the next operator or "=" key; it may also hold "=" or a unary
    ''' key title, which match no case in the calculation.
    ''' </summary>
    Private k As String
    ''' <summary>
    ''' Last operator other than "=", restored into k on repeated "=" presses.
    ''' </summary>
    Private s_MainWindowsNO As String
    ''' <summary>
    ''' True after any operator key, until a digit or point is typed.
    ''' </summary>
    Private bClick As Boolean = False
    ''' <summary>
    ''' Count of consecutive "=" presses; any other key resets it to 0.
    ''' </summary>
    Private iClick As Integer = 0
    ''' <summary>
    ''' Right operand; it is kept unchanged while "=" is pressed repeatedly.
    ''' </summary>
    Private x As Double


    ''' <summary>
    ''' Full reset of the display and all calculator state, unlike cmdCE, which clears only the
    ''' display.
    ''' </summary>
    Private Sub cmdSend(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClearZero.Click
        NumberTextBox1.Text = 0
        d = 0
        k = ""
        bClick = False
        iClick = 0
        x = 0
        s_MainWindowsNO = ""
    End Sub


    '退格功能
    Private Sub CmdBackErase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdBackErase.Click
        Dim c
        Dim n_Length

        c = NumberTextBox1.Text
        n_Length = Len(c)

        If n_Length = 0 Then
            Exit Sub
        End If

        ' This can leave the box empty; operator keys then do nothing, because the text is not
        ' numeric.
        NumberTextBox1.Text = Strings.Left(c, n_Length - 1)

    End Sub

    '计算函数
    Private Sub n_Plus_Times_By_Subtrac(ByVal k_New_Title As String)
        Try
            With NumberTextBox1
                ' An operator key right after another one only replaces the pending operator.
                If bClick And (k = "÷" Or k = "×" Or k = "-" Or k = "+") _
                        And (k_New_Title = "÷" Or k_New_Title = "×" Or k_New_Title = "-" Or k_New_Title = "+") Then
                    k = k_New_Title
                    s_MainWindowsNO = k_New_Title
                    iClick = 0
                    Exit Sub
                End If

                ' Non-numeric text leaves every piece of state unchanged, bClick included.
                If Not IsNumeric(.Text) Then
                    Exit Sub
                End If

                ' Values above 1e12 are ignored, and no operator is recorded.
                If .Text * 1 > 1000000000000.0 Then
                    Exit Sub
                End If

                '字符 "sqrt" "%" "1/x"
                Select Case k_New_Title
                    Case "sqrt"
                        .Text = Math.Sqrt(.Text)
                    ' Example: with d = 200 and the box showing 5, the box becomes 10; any pending
                    ' operator is then applied to that 10.
                    Case "%"
                        .Text = d * .Text / 100
                    Case "1/x"
                        ' Zero and negative values are left as they are.
                        If .Text > 0 Then
                            .Text = 1 / .Text
                        End If
                End Select

                If k_New_Title = "=" Then
                    iClick = iClick + 1
                Else
                    iClick = 0
                End If

                ' Only the first "=" of a run takes the displayed value as x; later presses reuse
                ' the same x.
                If iClick <= 1 Then
                    x = .Text
                End If

                '按上一次的运算符计算
                Select Case k
                    ' Example: 5 + 3 =. The "+" key stores d = 5 and k = "+"; typing 3 and
                    ' pressing "=" sets x = 3 and shows d + x = 8, which becomes the new d.
                    Case "÷"
                        If x <> 0 Then
                            .Text = d / x
                        Else
                            ' Dividing by zero shows 0 instead of raising an error.
                            .Text = 0
                        End If
                    Case "×"
                        .Text = d * x
                    Case "-"
                        .Text = d - x
                    Case "+"
                        .Text = d * 1 + x * 1
                End Select

                '保存计算结果、符号
                If IsNumeric(.Text) Then
                    d = .Text
                End If

                k = k_New_Title

                If k_New_Title <> "=" Then
                    s_MainWindowsNO = k_New_Title
                End If

                ' From the second consecutive "=" on, k is restored to the last binary operator,
                ' so later presses apply it again with the stored x.
                If iClick > 1 Then
                    k = s_MainWindowsNO
                End If
            End With
            ' The next digit then replaces the display, and a following binary operator only swaps
            ' the pending one.
            bClick = True

        Catch p As Exception
            ' Any conversion or arithmetic error is shown in a message box, and the state already
            ' changed is kept.
            MsgBox("错误提示" & p.Message, MsgBoxStyle.Exclamation, "系统提示")
            Exit Sub
        End Try
    End Sub

    Private Sub Cmd_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_1.Click
        Send_Value_To_Goal(1)
    End Sub

    Private Sub Cmd_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_2.Click
        Send_Value_To_Goal(2)
    End Sub

    Private Sub Cmd_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_3.Click
        Send_Value_To_Goal(3)
    End Sub

    Private Sub Cmd_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_4.Click
        Send_Value_To_Goal(4)
    End Sub

    Private Sub Cmd_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_5.Click
        Send_Value_To_Goal(5)
    End Sub

    Private Sub Cmd_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_6.Click
        Send_Value_To_Goal(6)
    End Sub

    Private Sub Cmd_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_7.Click
        Send_Value_To_Goal(7)
    End Sub

    Private Sub Cmd_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_8.Click
        Send_Value_To_Goal(8)
    End Sub

    Private Sub Cmd_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_9.Click
        Send_Value_To_Goal(9)
    End Sub

    Private Sub Cmd_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_0.Click
        Send_Value_To_Goal(0)
    End Sub

    Private Sub Cmd_00_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_00.Click
        ' Sends two zeros one after another; on a zero box both are absorbed, and on "5" the
        ' result is "500".
        Send_Value_To_Goal(0)
        Send_Value_To_Goal(0)
    End Sub

    Private Sub CmdPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPoint.Click
        Send_Value_To_Goal(".")
    End Sub


    '窗体关闭函数
    Private Sub Closing2(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim v_Value
        v_Value = NumberTextBox1.Text
        If IsNumeric(v_Value) Then
            ' The value is passed to Round_Number with 4 decimal places; text that is not numeric
            ' is written back unchanged.
            v_Value = Round_Number(v_Value, 4)
        End If
        NumberTextBox1.Text = v_Value
        ' Returns focus to the target box as the keypad closes.
        NumberTextBox1.Focus()
    End Sub


    Private Sub FormClosed1(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ReComponent(Me)
    End Sub

    Private Sub cmdKey_sCE(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Places the form at the position set by the caller, and starts with a clean calculator
        ' state.
        Me.Left = xPos
        Me.Top = yPos

        d = 0
        k = ""
        bClick = False
        iClick = 0
        x = 0
        s_MainWindowsNO = ""

    End Sub

    Private Sub cmdChu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChu.Click

        ' The button caption is used as the operator code, so the captions must stay exactly "÷",
        ' "×", "-", "+", "sqrt", "%", "1/x" and "=" for the calculation cases to match.
        n_Plus_Times_By_Subtrac(cmdChu.Text)
    End Sub

    Private Sub cmdCheng_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCheng.Click

        n_Plus_Times_By_Subtrac(cmdCheng.Text)
    End Sub

    Private Sub cmdJian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdJian.Click

        n_Plus_Times_By_Subtrac(cmdJian.Text)
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click

        n_Plus_Times_By_Subtrac(cmdAdd.Text)
    End Sub

    Private Sub cmdSqrt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSqrt.Click

        n_Plus_Times_By_Subtrac(cmdSqrt.Text)
    End Sub

    Private Sub cmdPercent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPercent.Click

        n_Plus_Times_By_Subtrac(cmdPercent.Text)
    End Sub

    Private Sub cmdDaoshu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDaoshu.Click

        n_Plus_Times_By_Subtrac(cmdDaoshu.Text)
    End Sub

    Private Sub cmdDengyu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDengyu.Click

        n_Plus_Times_By_Subtrac(cmdDengyu.Text)
    End Sub

    Private Sub cmdCE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCE.Click
        ' Clears only the display; d, k and x are kept, so the pending operation can still
        ' complete.
        NumberTextBox1.Text = 0
    End Sub

    Private Sub Cmd_Colose(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Close()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub
End Class
