' Main-form handlers that open child forms, forward menu commands to Mod_Public and control
' background music on the embedded media player. Most form-opening handlers follow one gate.
' First, Mod_Login.Login_Is_Valid is checked; if it fails, the user sees a message, Relogin runs
' and the handler exits. Next, the current user's User_Operation_Allowed is checked against the
' target form's Name, and only then does Mod_Public.ShowChildForm open the form. The tax
' calculator adds a registration check, and the password change uses a user-type test instead of
' the per-form permission. The music methods wrap each player call in Try and discard any
' exception, so a failed player call shows nothing to the user.
Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True by PauseBackgroundSound only after pause() returns without throwing; no other
    ''' method in this file reads or changes it.
    ''' </summary>
    Private MusicIsPaused As Boolean

    Private Sub BackupMenu_Click(ByVal d As Object, ByVal e As EventArgs) Handles MenuDataBackup.Click
        ' The login check comes first, so an expired session is reported and Relogin is started
        ' before any permission lookup happens.
        If Mod_Login.Login_Is_Valid() = False Then
            MsgBox(Text_Resource.GetFunctionText(568502), MsgBoxStyle.Exclamation, Text_Resource.GetFunctionText(568558))
            Mod_Login.Relogin()
            Exit Sub
        End If
        ' Permission is looked up by the form's Name string, so renaming Frm_Backup changes which
        ' permission entry governs this menu item.
        If Global_Variable.Current_User.User_Operation_Allowed(Frm_Backup.Name) = False Then
            MsgBox(Text_Resource.GetFunctionText(568574), MsgBoxStyle.Exclamation, Text_Resource.GetFunctionText(568604))
            Exit Sub
        End If
        Mod_Public.ShowChildForm(Frm_Backup)
    End Sub

    ''' <summary>
    ''' Same gate as the menu item but with its own message resource IDs, so the toolbar button and
    ''' the menu item can show different text.
    ''' </summary>
    Private Sub BackupButton_Click(ByVal d As Object, ByVal e As EventArgs) Handles ToolDataBackup.Click
        If Mod_Login.Login_Is_Valid() = False Then
            MsgBox(Text_Resource.GetFunctionText(568620), MsgBoxStyle.Exclamation, Text_Resource.GetFunctionText(568676))
            Mod_Login.Relogin()
            Exit Sub
        End If
        If Global_Variable.Current_User.User_Operation_Allowed(Frm_Backup.Name) = False Then
            MsgBox(Text_Resource.GetFunctionText(568692), MsgBoxStyle.Exclamation, Text_Resource.GetFunctionText(568722))
            Exit Sub
        End If
        Mod_Public.ShowChildForm(Frm_Backup)
    End Sub

    ''' <summary>
    ''' This and the following forwarding handlers call Mod_Public directly and apply no login or
    ''' permission gate here.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Mod_Public.RebuildInfo()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Mod_Public.SearchData()
    End Sub

    Private Sub 修改ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Mod_Public.ModifyInfo()
    End Sub

    Private Sub 删除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Mod_Public.DeleteInfo()
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Mod_Public.RebuildInfo()
    End Sub

    Private Sub 来访ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Mod_Public.VisitApply()
    End Sub

    Private Sub 返回ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Mod_Public.VisitBack()
    End Sub

    Private Sub 删除ToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Mod_Public.DeleteVisitInfo()
    End Sub

    Private Sub 创建工资ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Mod_Public.SalaryCreat()
    End Sub

    ''' <summary>
    ''' Public so code outside these handlers can stop playback; an exception from the player
    ''' control is caught and dropped.
    ''' </summary>
    Public Sub StopBackgroundSound()
        Try
            With AxWindowsMediaPlayer1
                .Ctlcontrols.stop()
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PauseBackgroundSound()
        Try
            With AxWindowsMediaPlayer1
                .Ctlcontrols.pause()
            End With
            ' Runs only if pause() did not throw, so a failed pause leaves the flag as it was.
            MusicIsPaused = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PlayMusic_Click(ByVal d As Object, ByVal e As EventArgs) Handles MenuPlayBS.Click
        ' The play menu always passes an empty string and False for both flags.
        PlayBackgroundSound("", False, False)
    End Sub

    Private Sub StopMusic_Click(ByVal d As Object, ByVal e As EventArgs) Handles MenuStopBS.Click
        StopBackgroundSound()
    End Sub

    Private Sub PauseMusic_Click(ByVal d As Object, ByVal e As EventArgs) Handles MenuPauseBS.Click
        PauseBackgroundSound()
    End Sub

    Private Sub Welcome_Click(ByVal d As Object, ByVal e As EventArgs) Handles MenuWelcome.Click
        ' The welcome form opens without the login and permission checks that guard the other
        ' child forms here.
        Mod_Public.ShowChildForm(Frm_Welcome)
    End Sub

    Private Sub About_Click_16(ByVal d As Object, ByVal e As EventArgs)
        ' Calls ShowAbout directly, with no login check.
        ShowAbout()
    End Sub

    Private Sub System_Option_Click(ByVal d As Object, ByVal e As EventArgs) Handles MenuSystemOption.Click
        If Mod_Login.Login_Is_Valid() = False Then
            MsgBox(Text_Resource.GetFunctionText(568738), MsgBoxStyle.Exclamation, Text_Resource.GetFunctionText(568794))
            Mod_Login.Relogin()
            Exit Sub
        End If
        ' Permission is keyed by Frm_System_Option.Name, following the same pattern as the backup
        ' handlers.
        If Global_Variable.Current_User.User_Operation_Allowed(Frm_System_Option.Name) = False Then
            MsgBox(Text_Resource.GetFunctionText(568810), MsgBoxStyle.Exclamation, Text_Resource.GetFunctionText(568840))
            Exit Sub
        End If
        Mod_Public.ShowChildForm(Frm_System_Option)
    End Sub

    Private Sub Buy_Or_Rent_House_Click(ByVal d As Object, ByVal e As EventArgs) Handles MenuHouseBuyCalc.Click
        If Mod_Login.Login_Is_Valid() = False Then
            MsgBox(Text_Resource.GetFunctionText(568856), MsgBoxStyle.Exclamation, Text_Resource.GetFunctionText(568912))
            Mod_Login.Relogin()
            Exit Sub
        End If
        ' Checked only after a valid login, so a logged-out user never reaches this permission
        ' lookup.
        If Global_Variable.Current_User.User_Operation_Allowed(Frm_Buy_Or_Rent_House.Name) = False Then
            MsgBox(Text_Resource.GetFunctionText(568928), MsgBoxStyle.Exclamation, Text_Resource.GetFunctionText(568958))
            Exit Sub
        End If
        Mod_Public.ShowChildForm(Frm_Buy_Or_Rent_House)
    End Sub

    Private Sub RMB_Convert_To_Upper_Click(ByVal d As Object, ByVal e As EventArgs) Handles MenuRMBUpperLower.Click
        If Mod_Login.Login_Is_Valid() = False Then
            MsgBox(Text_Resource.GetFunctionText(568974), MsgBoxStyle.Exclamation, Text_Resource.GetFunctionText(569030))
            Mod_Login.Relogin()
            Exit Sub
        End If
        ' Same two-step gate; on denial the handler exits without calling Relogin, because the
        ' session itself is still valid.
        If Global_Variable.Current_User.User_Operation_Allowed(Frm_RMB_Convert_To_Upper.Name) = False Then
            MsgBox(Text_Resource.GetFunctionText(569046), MsgBoxStyle.Exclamation, Text_Resource.GetFunctionText(569076))
            Exit Sub
        End If
        Mod_Public.ShowChildForm(Frm_RMB_Convert_To_Upper)
    End Sub

    Private Sub Personnel_Tax_Caculate(ByVal d As Object, ByVal e As EventArgs) Handles MenuPersonTaxCalc.Click
        If Mod_Login.Login_Is_Valid() = False Then
            MsgBox(Text_Resource.GetFunctionText(569092), MsgBoxStyle.Exclamation, Text_Resource.GetFunctionText(569148))
            Mod_Login.Relogin()
            Exit Sub
        End If
        ' The registration check sits between login and permission, so an unregistered product is
        ' reported before any permission denial for this form.
        If Global_Variable.Registration.Product_Is_Registration() = False Then
            MsgBox(Text_Resource.GetFunctionText(569164), MsgBoxStyle.Exclamation, Text_Resource.GetFunctionText(569230))
            Exit Sub
        End If
        If Global_Variable.Current_User.User_Operation_Allowed(Frm_Personnel_Tax_Caculate.Name) = False Then
            MsgBox(Text_Resource.GetFunctionText(569246), MsgBoxStyle.Exclamation, Text_Resource.GetFunctionText(569276))
            Exit Sub
        End If
        Mod_Public.ShowChildForm(Frm_Personnel_Tax_Caculate)
    End Sub

    Private Sub 修改密码ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuModifyPassword.Click
        If Mod_Login.Login_Is_Valid() = False Then
            MsgBox(Text_Resource.GetFunctionText(569292), MsgBoxStyle.Exclamation, Text_Resource.GetFunctionText(569348))
            Mod_Login.Relogin()
            Exit Sub
        End If
        ' The handler blocks only when the user type fails validation and also equals
        ' Restricted_User_Type. Any other invalid type still reaches Frm_Password_Change, and no
        ' per-form permission check applies.
        If Mod_Login.User_Type_Is_Valid(Global_Variable.User_Type) = False Then
            If Global_Variable.User_Type = Global_Variable.Restricted_User_Type Then
                MsgBox(Text_Resource.GetFunctionText(569364), MsgBoxStyle.Exclamation, Text_Resource.GetFunctionText(569392))
                Exit Sub
            End If
        End If
        Mod_Public.ShowChildForm(Frm_Password_Change)
    End Sub

    Private Sub Login(ByVal d As Object, ByVal e As EventArgs)
        If Mod_Login.Login_Is_Valid() = False Then
            MsgBox(Text_Resource.GetFunctionText(569408), MsgBoxStyle.Exclamation, Text_Resource.GetFunctionText(569464))
            Mod_Login.Relogin()
            Exit Sub
        End If
        ' Reached only with a valid login; when login fails, Relogin runs instead and
        ' CloseAllMenuEnabledModule is skipped.
        CloseAllMenuEnabledModule()
    End Sub
End Class
