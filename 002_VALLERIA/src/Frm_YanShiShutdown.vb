' Lets the user pick a delayed power action, a delay in minutes and a lead time in seconds, then
' hands them to the Frm_YanShiShutdownTip default instance. On load, the action list is filled
' first. The three values are then read back from g_SysInfo under the "YanShi" section, where each
' is stored as a "|value" string and the second field is used. If the tip form is already visible
' when this form is shown, this form closes at once. Confirming copies the values and the current
' time into the tip form, saves them in the same layout, and closes.
Partial Public Class Frm_YanShiShutdown

    Private Sub Load_ShutdownInfo()
        Dim strShutdownType As String
        Dim strFilterList() As String
        Dim strKey As String
        Dim nAfterMinute As Integer
        Dim nAheadSecond As Integer
        Dim strFalg As String

        Try

            ' The list is bound before the saved action is written to Text, so that text is set on
            ' a filled list.
            Call Set_Language_String()

            With Me
                ' Spinner limits are set before any value is assigned; the defaults 10 and 30 lie
                ' inside them.
                .nudAfterMinute.Maximum = 1440
                .nudAfterMinute.Minimum = 1
                .nudAheadSecond.Maximum = 300
                .nudAheadSecond.Minimum = 0
            End With

            nAfterMinute = 10
            nAheadSecond = 30
            strShutdownType = ""

            strKey = ""
            strFalg = g_SysInfo.GetInfo("YanShi", "AfterMinute", "AfterMinute|Set_Value", strKey)

            If Not g_IsNullValue(strFalg) Then
                ' A stored value of 25 reads back as "|25", which splits into {"", "25"}, so index
                ' 1 gives 25.
                strFilterList = Split(strFalg, "|")
                nAfterMinute = CInt(strFilterList(1))
            End If

            strKey = ""
            strFalg = g_SysInfo.GetInfo("YanShi", "AheadSecond", "AheadSecond|Set_Value", strKey)

            If Not g_IsNullValue(strFalg) Then
                strFilterList = Split(strFalg, "|")
                nAheadSecond = CInt(strFilterList(1))
            End If

            strKey = ""
            strFalg = g_SysInfo.GetInfo("YanShi", "ShutDownType", "ShutDownType|Set_Value", strKey)

            If Not g_IsNullValue(strFalg) Then
                strFilterList = Split(strFalg, "|")
                strShutdownType = strFilterList(1)
            End If

            ' A stored number outside the spinner's range makes this assignment throw, and the
            ' catch below reports a load failure.
            nudAfterMinute.Value = nAfterMinute
            nudAheadSecond.Value = nAheadSecond
            txtShutdownType.Text = strShutdownType

        Catch ex As Exception

            MsgBox("计划关机数据加载失败:" & ex.Message, MsgBoxStyle.Exclamation, "")

        End Try

    End Sub


    Private Sub Set_Language_String()
        Dim strFilterIncludeList() As String

        With txtShutdownType
            .BeginUpdate()
            strFilterIncludeList = Split("關閉顯示器|锁定|關閉顯示屏|注销|待机|休眠|重启|关机|重啟|關機", "|")
            .DataSource = strFilterIncludeList
            .EndUpdate()
        End With


    End Sub


    Private Sub Save_ShutdownInfo(ByVal nShutAfterThis As Integer, ByVal nShutAheadSecond As Integer, ByVal strShutdownType As String)

        Dim strString As String
        Dim strKey As String

        Try

            With g_SysInfo

                strKey = ""
                ' Builds the "|value" layout that Load_ShutdownInfo splits, for example 15 becomes
                ' "|15".
                strString = strKey & "|"
                strString = strString & nShutAfterThis & ""

                .Save_Data("YanShi", "AfterMinute", "AfterMinute|Set_Value", strString, strKey, "", "")

                strKey = ""
                strString = strKey & "|"
                strString = strString & nShutAheadSecond & ""

                .Save_Data("YanShi", "AheadSecond", "AheadSecond|Set_Value", strString, strKey, "", "")

                strKey = ""
                strString = strKey & "|"
                strString = strString & strShutdownType & ""

                .Save_Data("YanShi", "ShutDownType", "ShutDownType|Set_Value", strString, strKey, "", "")

            End With

        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")

        End Try

    End Sub


    Private Sub Frm_Setting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            g_World_Sys_Info.Insert(g_World_Sys_Info.Get_module_name(Me.Name), "")

            Call Load_ShutdownInfo()

        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")

        End Try

    End Sub


    Private Sub Check_ShutdownTip_Visible(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try

            ' Reading My.Forms returns the default instance, creating it if none exists yet.
            Dim offFrmYanShiShutdowntip As Frm_YanShiShutdownTip = My.Forms.Frm_YanShiShutdownTip

            If offFrmYanShiShutdowntip.Visible Then
                ' The tip form being visible means a countdown is already showing, so this
                ' settings form is not kept open.
                Me.Close()
                Exit Sub
            End If

            offFrmYanShiShutdowntip = Nothing

        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")

        End Try

    End Sub


    Private Sub Handle_Click(sender As Object, e As EventArgs) Handles btnConfirm.Click
        Try

            Dim strPromptMessage As String
            Dim nAfterMinute As Integer
            Dim nAheadSecond As Integer
            Dim strShutdownType As String
            Dim offFrmYanShiShutdowntip As Frm_YanShiShutdownTip

            strPromptMessage = "" & txtShutdownType.Text & ""

            ' Answering No leaves the tip form and the saved settings untouched.
            If MsgBox(strPromptMessage, MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, "") = MsgBoxResult.No Then

                Exit Sub

            End If

            nAfterMinute = CInt(nudAfterMinute.Value)

            nAheadSecond = CInt(nudAheadSecond.Value)

            strShutdownType = txtShutdownType.Text

            offFrmYanShiShutdowntip = My.Forms.Frm_YanShiShutdownTip


            ' The current time is stamped here as the point the delay is measured from.
            offFrmYanShiShutdowntip.currSetShutdownTime = Now()

            offFrmYanShiShutdowntip.ShutAfterMinute = nAfterMinute


            offFrmYanShiShutdowntip.ShutAheadSecond = nAheadSecond

            offFrmYanShiShutdowntip.strShutdownType = strShutdownType

            offFrmYanShiShutdowntip = Nothing

            ' Saving happens after the tip form already holds the new values; if saving throws,
            ' the catch runs and this form stays open.
            Call Save_ShutdownInfo(nAfterMinute, nAheadSecond, strShutdownType)

            Me.Close()

        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")

        End Try

    End Sub

    Private Sub Frm_YanShiShutdown_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' The module name is inserted with an empty value on close, exactly as it is on load.
        g_World_Sys_Info.Insert(g_World_Sys_Info.Get_module_name(Me.Name), "")

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub
End Class
