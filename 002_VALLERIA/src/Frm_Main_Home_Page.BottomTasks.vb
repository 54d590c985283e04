' Fills the form's bottom area with boss zodiac and constellation pictures and labels, plus a
' rotating text tip. Task_Bottom maps two boss values to resource images and writes them to
' labels. Task_JRO steps through six fixed tips, changing the text only on calls where Tick_Count
' is a multiple of 60. Task_Void resets the tip cycle, clears the tip label and hides the main
' form's progress bar. Tip_Index is the state shared by Task_JRO and Task_Void, and each method
' catches its own exceptions and shows a message box.
Imports System.Data.OleDb
Imports VALLERIA.Class_Enum
Imports VALLERIA.Class_Methods
Partial Public Class Frm_Main_Home_Page
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Task_JRO reads this as a throttle: only values such as 0, 60 and 120 let a tip change
    ''' through.
    ''' </summary>
    Private Tick_Count As Integer
    ''' <summary>
    ''' Index of the next tip Task_JRO will show. It ranges from 0 to 6, where 6 means the cycle has
    ''' wrapped and is reset to 0 before the next tip is shown.
    ''' </summary>
    Private Tip_Index As Integer

    Private Sub Task_Bottom()
        Try
            ' Held in locals so that appending the suffix below changes only the displayed text,
            ' not Boss_ShengXiao itself.
            Dim xingZuo As Object = Boss_XingZuo
            Dim shengXiao As Object = Boss_ShengXiao
            If Not IsNullValue(shengXiao) Then
                With picShengXiao
                    ' A value that matches no Case leaves the picture's current image in place,
                    ' but the label below still shows the text.
                    Select Case shengXiao
                        Case "<Dragon>"
                            .Image = My.Resources.ShengXiao_Dragon
                        Case "<Zhu>"
                            .Image = My.Resources.ShengXiao_Zhu
                        Case "<Yang>"
                            .Image = My.Resources.ShengXiao_Yang
                        Case "<Tu>"
                            .Image = My.Resources.ShengXiao_Tu
                        Case "<She>"
                            .Image = My.Resources.ShengXiao_She
                        Case "<Gou>"
                            .Image = My.Resources.ShengXiao_Gou
                        Case "<Ji>"
                            .Image = My.Resources.ShengXiao_Ji
                        Case "马"
                            .Image = My.Resources.ShengXiao_Ma
                        Case "猴"
                            .Image = My.Resources.ShengXiao_Hou
                        Case "<Hu>"
                            .Image = My.Resources.ShengXiao_Hu
                        Case "<Niu>"
                            .Image = My.Resources.ShengXiao_Niu
                        Case "<Shu>"
                            .Image = My.Resources.ShengXiao_Shu
                    End Select
                End With
                ' The suffix is added after the image lookup because the Case strings match the
                ' bare value; a null value gets no suffix.
                shengXiao &= "<suffix>"
            End If
            If Not IsNullValue(xingZuo) Then
                With picXingZuo
                    ' Uses the same mapping pattern for the constellation, and unmatched values
                    ' likewise keep the previous image.
                    Select Case xingZuo
                        Case "<Jinniu>"
                            .Image = My.Resources.XingZhuo_Jinniu
                        Case "<Shuangzi>"
                            .Image = My.Resources.XingZhuo_Shuangzi
                        Case "<Juxie>"
                            .Image = My.Resources.XingZhuo_Juxie
                        Case "<Shizi>"
                            .Image = My.Resources.XingZhuo_Shizi
                        Case "<Chunv>"
                            .Image = My.Resources.XingZhuo_chunv
                        Case "<Tianping>"
                            .Image = My.Resources.XingZhuo_Tianping
                        Case "<Tianxie>"
                            .Image = My.Resources.XingZhuo_Tianxie
                        Case "<ShengShou>"
                            .Image = My.Resources.XingZhuo_ShengShou
                        Case "摩蝎"
                            .Image = My.Resources.XingZhuo_Moxie
                        Case "水瓶"
                            .Image = My.Resources.XingZhuo_Shuiping
                        Case "<Shuangyu>"
                            .Image = My.Resources.XingZhuo_Shuangyu
                        Case "<Baiyang>"
                            .Image = My.Resources.XingZhuo_Baiyang
                    End Select
                End With
            End If
            ' Both labels are written whether or not the values passed the null checks above.
            lblShengXiao.Text = CStr(shengXiao)
            lblXingZuo.Text = CStr(xingZuo)
        Catch ex As Exception
            MsgBox("底部老板信息获取失败：" & ex.Message, MsgBoxStyle.Exclamation, "错误")
        End Try
    End Sub



    Private Sub Task_JRO()
        Try
            ' For example, Tick_Count values of 0, 60 and 120 pass this check, while 59 or 61
            ' return without changing the tip.
            If Tick_Count Mod 60 <> 0 Then Exit Sub
            With lblFinancialKnowlage
                ' The wrap is checked before the tip is displayed. After tip 5, Tip_Index is 6, so
                ' the next passing call resets it to 0 and shows tip 0.
                If Tip_Index > 5 Then Tip_Index = 0
                Select Case Tip_Index
                    Case 0
                        .Text = "<tip 0>"
                    Case 1
                        .Text = "<tip 1>"
                    Case 2
                        .Text = "<tip 2>"
                    Case 3
                        .Text = "<tip 3>"
                    Case 4
                        .Text = "<tip 4>"
                    Case 5
                        .Text = "<tip 5>"
                End Select
                ' Advanced after every shown tip, so successive passing calls show tips 0 through
                ' 5 and then start again at 0.
                Tip_Index += 1
            End With
        Catch ex As Exception
            MsgBox("开始时间显示异常：" & ex.Message, MsgBoxStyle.Exclamation, "错误")
        End Try
    End Sub

    Private Sub Task_Void()
        Try
            ' Resetting the index and blanking the label makes the next passing Task_JRO call
            ' start again from tip 0.
            Tip_Index = 0
            lblFinancialKnowlage.Text = ""
            ' Goes through Frm_Main's default instance, so it hides the main form's progress bar
            ' rather than a control on this form.
            Frm_Main.ProcessBarMain.Visible = False
        Catch ex As Exception
            MsgBox("程序初始化失败：" & ex.Message, MsgBoxStyle.Exclamation, "错误")
        End Try
    End Sub


End Class
