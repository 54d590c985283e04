' Handles the toolbar, menu and button events of a note form built around a rich text box, a date
' picker and a tree of affairs. Formatting toggles flip a button's check state and then call a
' matching apply routine, and the three alignment buttons clear one another. The edit buttons
' switch between edit and view layouts by showing or hiding the save, edit and cancel buttons and
' by enabling the date picker. Ending an edit compares the current RTF with the snapshot in
' originalRtf, offers to save, and then reloads from the database. A print job resets its paging
' counters before it starts.
Imports System.Data.SqlClient

Imports System.Drawing.Printing

Partial Public Class Frm_NoteAffairInfo
    Inherits Form

    ''' <summary>
    ''' When set, the cancel-edit handler returns without changing the layout or reloading.
    ''' </summary>
    Private isEditLocked As Boolean

    Private isPrintStart As Boolean

    Private printCharIndex As Integer

    ''' <summary>
    ''' Has no declared type, so it is an Object. The end-edit handler passes it through CDate for
    ''' the prompt and passes it unchanged to SaveAffair.
    ''' </summary>
    Private affairDate

    ''' <summary>
    ''' Snapshot of the note's RTF, held as an Object. The end-edit handler compares it with the
    ''' live RTF to detect edits and restores it afterwards.
    ''' </summary>
    Private originalRtf

    Private Sub tsbSwitch1_Click(sender As Object, e As EventArgs) Handles mBold.Click
        ' The button's tooltip text selects which way the toggle goes. The check state is updated
        ' before ApplySwitch1 runs.
        If tsbSwitch1.ToolTipText = "" Then
            tsbSwitch1.CheckState = CheckState.Checked
            tsbSwitch1.ToolTipText = ""
        Else
            tsbSwitch1.CheckState = CheckState.Unchecked
            tsbSwitch1.ToolTipText = ""
        End If
        ApplySwitch1()
    End Sub

    Private Sub tsbSwitch2_Click(sender As Object, e As EventArgs) Handles mXie.Click
        If tsbSwitch2.ToolTipText = "" Then
            tsbSwitch2.CheckState = CheckState.Checked
            tsbSwitch2.ToolTipText = ""
        Else
            tsbSwitch2.CheckState = CheckState.Unchecked
            tsbSwitch2.ToolTipText = ""
        End If
        ApplySwitch2()
    End Sub

    Private Sub tsbAlignLeft_Click(sender As Object, e As EventArgs) Handles mLeft.Click
        AlignLeft()
        tsbAlignCenter.CheckState = CheckState.Unchecked
        tsbAlignRight.CheckState = CheckState.Unchecked
    End Sub

    ''' <summary>
    ''' The button's current check state picks the alignment, and an unchecked center button falls
    ''' back to left alignment.
    ''' </summary>
    Private Sub tsbAlignCenter_Click(sender As Object, e As EventArgs) Handles mMiddle.Click
        If tsbAlignCenter.CheckState = CheckState.Unchecked Then
            AlignLeft()
        Else
            AlignCenter()
        End If
        tsbAlignLeft.CheckState = CheckState.Unchecked
        tsbAlignRight.CheckState = CheckState.Unchecked
    End Sub

    Private Sub tsbAlignRight_Click(sender As Object, e As EventArgs) Handles mRight.Click
        If tsbAlignRight.CheckState = CheckState.Unchecked Then
            AlignLeft()
        Else
            AlignRight()
        End If
        tsbAlignLeft.CheckState = CheckState.Unchecked
        tsbAlignCenter.CheckState = CheckState.Unchecked
    End Sub

    ''' <summary>
    ''' Unlike the other toggles, this one calls SetSwitch3 before it updates the button's check
    ''' state.
    ''' </summary>
    Private Sub tsbSwitch3_Click(sender As Object, e As EventArgs) Handles mXiangMu.Click
        If tsbSwitch3.ToolTipText = "" Then
            SetSwitch3(True)
            tsbSwitch3.CheckState = CheckState.Checked
            tsbSwitch3.ToolTipText = ""
        Else
            SetSwitch3(False)
            tsbSwitch3.CheckState = CheckState.Unchecked
            tsbSwitch3.ToolTipText = ""
        End If
    End Sub

    Private Sub MenuCommand1_Click(sender As Object, e As EventArgs)
        ExecuteCommand1()
    End Sub

    Private Sub MenuCommand2_Click(sender As Object, e As EventArgs)
        ExecuteCommand2()
    End Sub

    Private Sub MenuCommand3_Click(sender As Object, e As EventArgs)
        ExecuteCommand3()
    End Sub

    Private Sub MenuCommand4_Click(sender As Object, e As EventArgs)
        ' Passes False, while the other menu commands take no argument.
        ExecuteCommand4(False)
    End Sub

    Private Sub MenuCommand5_Click(sender As Object, e As EventArgs)
        ExecuteCommand5()
    End Sub

    Private Sub MenuCommand6_Click(sender As Object, e As EventArgs)
        ExecuteCommand6()
    End Sub

    Private Sub MenuCommand7_Click(sender As Object, e As EventArgs)
        ExecuteCommand7()
    End Sub

    Private Sub MenuCommand8_Click(sender As Object, e As EventArgs)
        ExecuteCommand8()
    End Sub

    Private Sub MenuCommand9_Click(sender As Object, e As EventArgs)
        ExecuteCommand9()
    End Sub

    Private Sub MenuCommand10_Click(sender As Object, e As EventArgs)
        ExecuteCommand10()
    End Sub

    Private Sub MenuCommand11_Click(sender As Object, e As EventArgs)
        ExecuteCommand11()
    End Sub

    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles CmdQuery.Click
        Dim strFind As String = ""
        Dim strTemp1 As String = ""
        Dim strTemp2 As String = ""
        Try
            ' Closes any open instance of the find form. Setting the variable to Nothing clears
            ' only the local reference.
            Dim frmFind As Frm_NoteAffairFind = My.Forms.Frm_NoteAffairFind
            If frmFind.isNoteAffairFindFormOpened Then
                frmFind.Close()
            End If
            frmFind = Nothing
            strFind = CommonModule.GetControlText(txtFindText)
            If CommonModule.IsEmptyValue(strFind) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                txtFindText.Focus()
                Exit Sub
            End If
            ' Also rejects text shown in gray in the search box.
            If strFind = "" And txtFindText.ForeColor = Color.Gray Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                txtFindText.Focus()
                Exit Sub
            End If
            ' Runs the search first, then redraws the view.
            FindAffair()
            RefreshView()
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    Private Sub btnCancelEdit_Click(sender As Object, e As EventArgs)
        If isEditLocked Then
            Exit Sub
        End If
        With Me
            .btnSaveAffair.Visible = False
            .dtpAffairDate.Enabled = True
            .btnEditAffair.Visible = True
            .btnCancelEdit.Visible = False
        End With
        ' Reloads the affair for the picker's date, which discards any unsaved changes in the
        ' editor.
        LoadAffairByDate(dtpAffairDate.Value)
    End Sub

    Private Sub MenuCommand12_Click(sender As Object, e As EventArgs)
        ExecuteCommand12()
    End Sub

    Private Sub btnEndEdit_Click(sender As Object, e As EventArgs)
        Dim strText As String = ""
        Dim strRtf As String = ""
        Dim dateValue As Object
        Dim dateText As Object
        ' Filters the editor before reading it, so the captured Text and Rtf are the filtered
        ' versions.
        rtfFilterUnOkChar()
        strText = rtbNote.Text
        strRtf = rtbNote.Rtf
        ' Prompts only when the RTF has changed and a snapshot exists.
        If originalRtf <> strRtf And Not CommonModule.IsEmptyValue(originalRtf) Then
            dateValue = affairDate
            dateText = Format(CDate(dateValue), "")
            If MsgBox(dateText & "", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "") = MsgBoxResult.Yes Then
                SaveAffair(dateValue, txtTitle.Text, strText, strRtf, rtbNote.BackColor, True)
            End If
            ' Puts the snapshot back whether or not the user chose to save. The reload that
            ' follows then shows the stored data.
            rtbNote.Rtf = CStr(originalRtf)
        End If
        ResetEditState()
        GetDataFromDb()
    End Sub

    Private Sub btnRefreshList_Click(sender As Object, e As EventArgs)
        PrepareView()
        ApplyViewSettings()
        ' The save button is visible only in edit mode, so the view is refreshed only while
        ' editing.
        If btnSaveAffair.Visible Then
            RefreshView()
        End If
    End Sub

    ''' <summary>
    ''' Resets the same layout as cancel-edit but skips the lock check and reloads all data from the
    ''' database.
    ''' </summary>
    Private Sub btnReload_Click(sender As Object, e As EventArgs)
        With Me
            .btnSaveAffair.Visible = False
            .dtpAffairDate.Enabled = True
            .btnEditAffair.Visible = True
            .btnCancelEdit.Visible = False
        End With
        GetDataFromDb()
    End Sub

    Private Sub btnExpandAll_Click(sender As Object, e As EventArgs) Handles mAllExpand.Click
        tvAffairs.ExpandAll()
    End Sub

    Private Sub btnCollapseAll_Click(sender As Object, e As EventArgs) Handles mAllShouSuo.Click
        tvAffairs.CollapseAll()
    End Sub

    Private Sub tsbSwitch4_Click(sender As Object, e As EventArgs) Handles mXiaHua.Click
        If tsbSwitch4.ToolTipText = "" Then
            tsbSwitch4.CheckState = CheckState.Checked
            tsbSwitch4.ToolTipText = ""
        Else
            tsbSwitch4.CheckState = CheckState.Unchecked
            tsbSwitch4.ToolTipText = ""
        End If
        ApplySwitch4()
    End Sub

    Private Sub printDocNote_BeginPrint(sender As Object, e As PrintEventArgs) Handles myPrintDoc.BeginPrint
        ' Resets the position and first-page flag so that each print job starts at the beginning
        ' of the note.
        m_iPrintStart = 0
        m_bFirstPage = True
        printDocNote.DocumentName = ""
    End Sub

End Class
