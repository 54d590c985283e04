' Keeps the formatting toolbar in step with the caret. Whenever the note text box's selection
' changes, the bold, italic, underline and strikeout buttons are checked or unchecked to mirror
' the active rich text control's selection, and so are the alignment and bullet buttons. The style
' and bullet buttons also switch their tooltips between the apply and remove wording. Errors
' during the refresh are reported in a message box rather than passed on.
Partial Public Class Frm_NoteAffairInfo
    Inherits System.Windows.Forms.Form

    Private Sub UpdateEditMenuStrip(sender As System.Object, e As System.EventArgs) Handles txtNoteInfo.SelectionChanged
        Dim onetime As Boolean
        Try
            Dim rtb As rtbPrint.rtbPrintCtrl.rtbPrintCtrl = Me.Active_rtbPrintCtrl
            ' SelectionFont is Nothing when the selection spans several fonts; in that case the
            ' four style buttons keep whatever state they had, and only alignment and bullet are
            ' refreshed.
            onetime = CType(rtb, RichTextBox).SelectionFont Is Nothing
            If Not onetime Then
                ' The same Boolean is reused for each style flag, so each test must set it
                ' immediately before its If.
                onetime = CType(rtb, RichTextBox).SelectionFont.Bold
                If onetime Then
                    Me.btn_B.CheckState = CheckState.Checked
                    Me.btn_B.ToolTipText = "取消粗体"
                Else
                    Me.btn_B.CheckState = CheckState.Unchecked
                    Me.btn_B.ToolTipText = "粗体"
                End If
                onetime = CType(rtb, RichTextBox).SelectionFont.Italic
                If onetime Then
                    Me.btn_I.CheckState = CheckState.Checked
                    Me.btn_I.ToolTipText = "取消斜体"
                Else
                    Me.btn_I.CheckState = CheckState.Unchecked
                    Me.btn_I.ToolTipText = "斜体"
                End If
                onetime = CType(rtb, RichTextBox).SelectionFont.Underline
                If onetime Then
                    Me.btn_U.CheckState = CheckState.Checked
                    Me.btn_U.ToolTipText = "取消下划线"
                Else
                    Me.btn_U.CheckState = CheckState.Unchecked
                    Me.btn_U.ToolTipText = "下划线"
                End If
                onetime = CType(rtb, RichTextBox).SelectionFont.Strikeout
                If onetime Then
                    Me.btn_S.CheckState = CheckState.Checked
                    Me.btn_S.ToolTipText = "取消删除线"
                Else
                    Me.btn_S.CheckState = CheckState.Unchecked
                    Me.btn_S.ToolTipText = "删除线"
                End If
            End If
            ' Each alignment is compared separately against SelectionAlignment, so at most one of
            ' the three alignment buttons ends up checked.
            onetime = CType(Me.Active_rtbPrintCtrl, RichTextBox).SelectionAlignment = HorizontalAlignment.Left
            If onetime Then
                Me.btn_Left.CheckState = CheckState.Checked
            Else
                Me.btn_Left.CheckState = CheckState.Unchecked
            End If
            onetime = CType(Me.Active_rtbPrintCtrl, RichTextBox).SelectionAlignment = HorizontalAlignment.Center
            If onetime Then
                Me.btn_Center.CheckState = CheckState.Checked
            Else
                Me.btn_Center.CheckState = CheckState.Unchecked
            End If
            onetime = CType(Me.Active_rtbPrintCtrl, RichTextBox).SelectionAlignment = HorizontalAlignment.Right
            If onetime Then
                Me.btn_Right.CheckState = CheckState.Checked
            Else
                Me.btn_Right.CheckState = CheckState.Unchecked
            End If
            ' Like the font styles, the bullet button changes its tooltip; the alignment buttons
            ' never change theirs.
            onetime = CType(Me.Active_rtbPrintCtrl, RichTextBox).SelectionBullet
            If onetime Then
                Me.btn_Bullet.CheckState = CheckState.Checked
                Me.btn_Bullet.ToolTipText = "取消项目符号"
            Else
                Me.btn_Bullet.CheckState = CheckState.Unchecked
                Me.btn_Bullet.ToolTipText = "项目符号"
            End If
            rtb = Nothing
        Catch ex As Exception
            ' After the message the handler returns, so any buttons not yet reached keep their
            ' previous state.
            MsgBox("CreateRichControl函数运行出错：" & ex.Message, MsgBoxStyle.Exclamation, "错误")
            Exit Sub
        End Try
    End Sub
End Class
