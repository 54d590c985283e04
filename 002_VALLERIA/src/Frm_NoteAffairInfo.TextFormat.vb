' Applies rich-text formatting commands to the note body held in rtbContent. The commands are font
' and colour pickers, style toggles, alignment, bullets, undo/redo, timestamp insertion and print
' preview. The four style toggles share one pattern. They read the selection's font, falling back
' to the first selected character's font when the selection mixes fonts, then assign a new Font
' with a single style flag added or removed. Dialog-based commands write back only when the user
' confirms with OK, and any exception is shown in a message box instead of escaping the handler.
Imports System.Drawing.Printing
Partial Public Class Frm_NoteAffairInfo
    Inherits System.Windows.Forms.Form

    Private Sub cboFont_SelectedIndexChanged() Handles cmFont.Click, mFont.Click
        Try

            '保存现有字体
            Dim oldFont As Font = rtbContent.SelectionFont
            ' SelectionFont is Nothing when the selection spans more than one font, so the flag is
            ' True exactly in that mixed case.
            Dim bSelectionvalid As Boolean = (oldFont Is Nothing)
            If bSelectionvalid Then
                With rtbContent
                    Dim oldSL As Integer = .SelectionLength
                    ' Temporarily narrows the selection to one character at SelectionStart so
                    ' SelectionFont returns that character's font, then restores the original
                    ' length so the user's selection is unchanged.
                    .Select(.SelectionStart, 1)
                    oldFont = .SelectionFont
                    .Select(.SelectionStart, oldSL)
                End With
            End If

            Dim fontDlg As New FontDialog
            ' Seeds the dialog with the current font so it opens on what the user already sees;
            ' the chosen font replaces the font of the whole selection, mixed or not.
            fontDlg.Font = oldFont
            If fontDlg.ShowDialog() = DialogResult.OK Then
                rtbContent.SelectionFont = fontDlg.Font

            End If
            fontDlg = Nothing

        Catch exp As Exception
            MsgBox("设置字体时发生错误：" + exp.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    Private Sub BtnColor_Click() Handles mBackColor.Click
        Try

            ' Changes the background of the entire control, not just the selection, unlike the
            ' text colour command below.
            Dim oldColor As Color = rtbContent.BackColor
            Dim dlg As New ColorDialog
            dlg.Color = oldColor
            If dlg.ShowDialog() = DialogResult.OK Then
                rtbContent.BackColor = dlg.Color

            End If
            dlg = Nothing

        Catch exp As Exception
            MsgBox("设置颜色时发生错误：" + exp.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    Private Sub btnForeColor_Click() Handles cmFontColor.Click, mFontColor.Click
        Try
            ' Applies only to the selected text, or to text typed next at the caret when nothing
            ' is selected.
            Dim oldforeColor As Color = rtbContent.SelectionColor
            Dim dlgforecolor As New ColorDialog
            dlgforecolor.Color = oldforeColor
            If dlgforecolor.ShowDialog() = DialogResult.OK Then
                rtbContent.SelectionColor = dlgforecolor.Color

            End If
            dlgforecolor = Nothing

        Catch exp As Exception
            MsgBox("设置文本颜色时发生错误：" + exp.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    Private Sub btnbole_Click()
        Try
            Dim oldFont As Font = rtbContent.SelectionFont
            Dim newfont As Font

            ' Same mixed-font fallback as the font dialog command; if the first character's font
            ' still cannot be read, the resulting exception is caught and reported.
            Dim bSelectionvalid As Boolean = (oldFont Is Nothing)
            If bSelectionvalid Then
                With rtbContent
                    Dim oldSL As Integer = .SelectionLength
                    .Select(.SelectionStart, 1)
                    oldFont = .SelectionFont
                    .Select(.SelectionStart, oldSL)
                End With
            End If

            ' The toggle decision follows the probed font, so on a mixed selection the whole range
            ' takes the opposite of the first character's bold state.
            If Not oldFont.Bold Then
                newfont = New Font(oldFont, oldFont.Style Or FontStyle.Bold)
                rtbContent.SelectionFont = newfont

            Else
                ' Subtraction clears the flag because this branch runs only when Bold is set; for
                ' example Bold|Italic is 1+2=3, minus Bold (1) leaves 2, Italic.
                newfont = New Font(oldFont, oldFont.Style - FontStyle.Bold)
                rtbContent.SelectionFont = newfont
            End If

        Catch exp As Exception
            MsgBox("设置粗体时发生错误：" + exp.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    Private Sub btniitalic_Click()
        Try
            Dim oldFont As Font = rtbContent.SelectionFont
            Dim newfont As Font

            Dim bSelectionvalid As Boolean = (oldFont Is Nothing)
            If bSelectionvalid Then
                With rtbContent
                    Dim oldSL As Integer = .SelectionLength
                    .Select(.SelectionStart, 1)
                    oldFont = .SelectionFont
                    .Select(.SelectionStart, oldSL)
                End With
            End If

            ' Same toggle scheme as bold, keyed on the Italic flag (value 2).
            If Not oldFont.Italic Then
                newfont = New Font(oldFont, oldFont.Style Or FontStyle.Italic)
                rtbContent.SelectionFont = newfont

            Else
                newfont = New Font(oldFont, oldFont.Style - FontStyle.Italic)
                rtbContent.SelectionFont = newfont
            End If

        Catch exp As Exception
            MsgBox("设置斜体时发生错误：" + exp.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Toggles underline (flag value 4), keeping every other style bit of the probed font.
    ''' </summary>
    Private Sub btnXiahuaxian_Click()
        Try
            Dim oldFont As Font = rtbContent.SelectionFont
            Dim newfont As Font

            Dim bSelectionvalid As Boolean = (oldFont Is Nothing)
            If bSelectionvalid Then
                With rtbContent
                    Dim oldSL As Integer = .SelectionLength
                    .Select(.SelectionStart, 1)
                    oldFont = .SelectionFont
                    .Select(.SelectionStart, oldSL)
                End With
            End If

            If Not oldFont.Underline Then
                newfont = New Font(oldFont, oldFont.Style Or FontStyle.Underline)
                rtbContent.SelectionFont = newfont

            Else
                newfont = New Font(oldFont, oldFont.Style - FontStyle.Underline)
                rtbContent.SelectionFont = newfont
            End If

        Catch exp As Exception
            MsgBox("设置下划线时发生错误：" + exp.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Toggles strikeout (flag value 8) with the same probe-then-rebuild steps as the other style
    ''' toggles.
    ''' </summary>
    Private Sub btnzhongchuxian_Click() Handles mDeleteLine.Click
        Try
            Dim oldFont As Font = rtbContent.SelectionFont

            Dim bSelectionvalid As Boolean = (oldFont Is Nothing)
            Dim newfont As Font

            If bSelectionvalid Then
                With rtbContent
                    Dim oldSL As Integer = .SelectionLength
                    .Select(.SelectionStart, 1)
                    oldFont = .SelectionFont
                    .Select(.SelectionStart, oldSL)
                End With
            End If

            If Not oldFont.Strikeout Then
                newfont = New Font(oldFont, oldFont.Style Or FontStyle.Strikeout)
                rtbContent.SelectionFont = newfont

            Else
                newfont = New Font(oldFont, oldFont.Style - FontStyle.Strikeout)
                rtbContent.SelectionFont = newfont
            End If
        Catch exp As Exception
            MsgBox("设置删除线时发生错误：" + exp.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Alignment applies to every paragraph touched by the selection, or to the caret's paragraph.
    ''' </summary>
    Private Sub btnSuoJin_Click()
        rtbContent.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    Private Sub btnjuzhong_Click()
        rtbContent.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub btnYouDuiQi_Click()
        rtbContent.SelectionAlignment = HorizontalAlignment.Right

    End Sub

    ''' <summary>
    ''' Turns bullets on or off for the selected paragraphs according to the caller's flag instead
    ''' of toggling the current state.
    ''' </summary>
    Private Sub btnlist_Click(ByVal bEnabled As Boolean)

        If bEnabled Then
            rtbContent.SelectionBullet = True
        Else
            rtbContent.SelectionBullet = False
        End If

    End Sub

    Private Sub btnUndo_Click() Handles mUndo.Click
        ' The CanUndo and CanRedo checks make these commands do nothing when there is no history
        ' to step through.
        If rtbContent.CanUndo Then
            rtbContent.Undo()

        End If
    End Sub

    Private Sub btnRedo_Click() Handles mRedo.Click
        If rtbContent.CanRedo Then
            rtbContent.Redo()
        End If

    End Sub

    Private Sub btnDate_Click() Handles mDate.Click, cmDate.Click
        With rtbContent
            ' Now is converted to text using the current culture's date and time format, and it
            ' replaces the selection or is inserted at the caret.
            .SelectedText = Now
        End With

    End Sub
    '打印
    Private Sub btnPrint_Click()
        Try


            ' The check stops the preview from opening when no printer is installed.
            If PrinterSettings.InstalledPrinters.Count <= 0 Then
                MsgBox("没有安装打印机", MsgBoxStyle.Exclamation, "提示")
                Return
            End If

            If Not PrintDialog1.PrinterSettings.IsValid Then
                MsgBox("打印对话框出错", MsgBoxStyle.Exclamation, "提示")
                Return
            End If

            ' The preview renders whatever PrintDocument1 draws. The dialog is disposed right
            ' after it closes because each call creates a new one.
            Dim printDoc As New PrintPreviewDialog
            printDoc.Document = PrintDocument1
            printDoc.Icon = Me.Icon

            printDoc.ShowDialog()
            printDoc.Dispose()
            printDoc = Nothing

        Catch expt As Exception

            MsgBox("打印处理时出错：" + expt.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub
End Class
