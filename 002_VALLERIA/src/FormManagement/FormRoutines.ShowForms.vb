' Helpers for WinForms windows: they step a RichTextBox font size up or down within fixed bounds,
' show forms as dialogs, modeless windows or maximized MDI children of Frm_Main, close open forms
' by name, and clip a form to a cut-corner shape. The show routines first call FocusFormIfOpen, so
' a form that is already visible is only brought forward and not shown a second time. Every
' routine except FocusFormIfOpen catches its own exceptions and reports them in a message box.
' SharedState.RuntimeState.SuppressFormOpen can block ShowFormModalOrModeless, and
' FormsCloseFinished marks when CloseFormByName is busy.
Imports VALLERIA
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports ADODB

Namespace Global.FormManagement
Partial Module FormRoutines

    ''' <summary>
    ''' Outline of the clipped form shape, drawn one pixel inside the right and bottom edges;
    ''' SetFormRoundCorners disposes and rebuilds it on each call.
    ''' </summary>
    Private FormBorderPath As Drawing2D.GraphicsPath

    ''' <summary>
    ''' Takes family, style and size from SelectionFont but assigns the new font to the whole
    ''' control, not only to the selection. The size is rounded to a whole number, so a 12pt
    ''' selection makes the box 13pt.
    ''' </summary>
    Public Sub EnlargeRichTextFont(ByVal d As Object)


        Try


            Dim c_font As Integer
            Dim f_family As FontFamily
            Dim f_style As FontStyle
            Dim curr_fnt As Font
            Dim f_change As Boolean

            ' SelectionFont is Nothing when the selection spans several fonts; nothing changes in
            ' that case.
            f_change = (DirectCast(d, RichTextBox).SelectionFont Is Nothing)

            If (f_change = True) Then
                Exit Sub
            End If
            curr_fnt = DirectCast(d, RichTextBox).SelectionFont
            c_font = curr_fnt.Size
            f_family = curr_fnt.FontFamily

            f_style = curr_fnt.Style
            curr_fnt = Nothing

            ' 40pt still grows to 41pt. From 41pt upward the size stays put, so this routine never
            ' goes past 41.
            f_change = (c_font > 40)
            If (f_change = True) Then
                Exit Sub
            End If
            ' The control always ends with DetectUrls True, whatever it was before.
            DirectCast(d, RichTextBox).DetectUrls = False
            DirectCast(d, RichTextBox).Font = New Font(f_family, c_font + 1, f_style)
            DirectCast(d, RichTextBox).DetectUrls = True

        Catch ex As Exception
            MsgBox("加大字体时产生错误：" & ex.Message, vbExclamation + vbOKOnly, "系统提示")
        End Try

    End Sub

    ''' <summary>
    ''' This mirrors EnlargeRichTextFont. 10pt becomes 9pt, and at 9pt or less the routine exits, so
    ''' it never goes below 9.
    ''' </summary>
    Public Sub ReduceRichTextFont(ByVal d As Object)

        Try


            Dim f_family As FontFamily
            Dim f_style As FontStyle
            Dim curr_fnt As Font
            Dim c_font As Integer
            Dim f_change As Boolean

            f_change = (DirectCast(d, RichTextBox).SelectionFont Is Nothing)
            If (f_change = True) Then
                Exit Sub
            End If
            curr_fnt = DirectCast(d, RichTextBox).SelectionFont
            c_font = curr_fnt.Size
            f_family = curr_fnt.FontFamily
            f_style = curr_fnt.Style
            curr_fnt = Nothing

            f_change = (c_font <= 9)
            If (f_change = True) Then
                Exit Sub
            End If
            DirectCast(d, RichTextBox).DetectUrls = False
            DirectCast(d, RichTextBox).Font = New Font(f_family, c_font - 1, f_style)
            DirectCast(d, RichTextBox).DetectUrls = True

        Catch ex As Exception
            MsgBox("减小字体时产生错误" & ex.Message, vbExclamation + vbOKOnly, "系统提示")
        End Try

    End Sub

    ''' <summary>
    ''' Sets the whole control to 9pt, the same floor ReduceRichTextFont stops at, and keeps the
    ''' selection's family and style.
    ''' </summary>
    Public Sub RestoreRichTextFont(ByVal d As Object)
        Try


            Dim curr_fnt As Font
            Dim f_change As Boolean
            Dim f_family As FontFamily
            Dim f_style As FontStyle
            f_change = (DirectCast(d, RichTextBox).SelectionFont Is Nothing)

            If (f_change = True) Then
                Exit Sub
            End If
            curr_fnt = DirectCast(d, RichTextBox).SelectionFont
            f_family = curr_fnt.FontFamily
            f_style = curr_fnt.Style
            curr_fnt = Nothing

            DirectCast(d, RichTextBox).DetectUrls = False
            DirectCast(d, RichTextBox).Font = New Font(f_family, 9, f_style)
            DirectCast(d, RichTextBox).DetectUrls = True

        Catch ex As Exception

            MsgBox("恢复字体时产生错误：" & ex.Message, vbExclamation + vbOKOnly, "系统提示")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True and selects the form only when it is visible. A hidden form returns False and
    ''' is not shown. With no Try block, a failed cast goes to the caller.
    ''' </summary>
    Function FocusFormIfOpen(ByVal d As Object) As Boolean

        Dim f_open As Boolean
        With CType(d, Form)
            If (.Visible = True) Then
                .Select()
                f_open = True
            Else
                f_open = False
            End If

        End With


        Return f_open
    End Function

    ''' <summary>
    ''' ShowDialog blocks until the dialog closes, so the caller waits for it.
    ''' </summary>
    Public Sub ShowFormAsDialog(ByVal d As Object)


        Try

            With CType(d, Form)
                If (.Visible = True) Then
                    .Select()
                Else
                    .ShowDialog()

                End If
            End With

        Catch ex As Exception
            MsgBox("打开窗体时产生错误：" & ex.Message, vbExclamation + vbOKOnly, "系统提示")
        End Try


    End Sub

    ''' <summary>
    ''' MdiParent is set before Show so the form opens as a child of Frm_Main. It is maximized after
    ''' it is shown.
    ''' </summary>
    Public Sub ShowFormAsMdiChild(ByVal d As Object)

        Try

            Dim f_open As Boolean
            f_open = FocusFormIfOpen(d)
            If (f_open = False) Then
                CType(d, Form).MdiParent = My.Forms.Frm_Main

                CType(d, Form).Show()
                CType(d, Form).WindowState = FormWindowState.Maximized

            End If


        Catch ex As Exception
            MsgBox("打开窗体时产生错误：" & ex.Message, vbExclamation + vbOKOnly, "系统提示")
        End Try

    End Sub


    ''' <summary>
    ''' d is late bound, so MdiParent, Show and RefreshForm are resolved at run time. RefreshForm
    ''' runs on every call, whether the form was just opened or was already visible. A form without
    ''' that member lands in the message box.
    ''' </summary>
    Public Sub ShowMdiChildAndRefresh(ByVal d As Object)

        Try

            Dim f_open As Boolean

            f_open = FocusFormIfOpen(CType(d, Form))

            If (f_open = False) Then
                d.MdiParent = My.Forms.Frm_Main
                d.Show()
                d.WindowState = FormWindowState.Maximized
            End If
            d.RefreshForm(d)

        Catch ex As Exception
            MsgBox("打开窗体时产生错误：" & ex.Message, vbExclamation + vbOKOnly, "系统提示")
        End Try

    End Sub

    ''' <summary>
    ''' frmShow True shows the form modeless; False shows it as a blocking dialog.
    ''' </summary>
    Public Sub ShowFormModalOrModeless(ByVal d As Object, Optional ByVal frmShow As Boolean = False)
        Try

            If SharedState.RuntimeState.SuppressFormOpen Then
                Return
            End If

            Dim IsClosed As Boolean
            ' A True result means the form was already visible and has just been focused.
            IsClosed = FocusFormIfOpen(d)
            If IsClosed = True Then
                Return
            Else
                If frmShow = True Then
                    GoTo op1
                Else
                    GoTo op2
                End If
            End If


op2:        If CType(d, Control).Visible = True Then
                Return
            End If
            CType(d, Form).ShowDialog()
            Exit Sub
' Show returns at once, so the caller goes on while the form stays open.
op1:        CType(d, Control).Show()
            Exit Sub

        Catch ex As Exception
            MsgBox("打开窗体时产生错误：" & ex.Message, vbExclamation + vbOKOnly, "系统提示")
        End Try
    End Sub

    ''' <summary>
    ''' Compares each open form's Name with CStr(d), so d can be the form name as a string. Names
    ''' are gathered first and then closed from the last to the first. This avoids closing forms
    ''' while enumerating OpenForms. Each matching entry closes OpenForms(name) once, so duplicate
    ''' names close several forms.
    ''' </summary>
    Public Sub CloseFormByName(ByVal d As Object)
        Dim Forms As String = "", Form As Form, Form_Name As String = ""
        Try
            ' The flag stays False for the whole close loop and is set back when it finishes or
            ' fails.
            SharedState.RuntimeState.FormsCloseFinished = False


            For Each Form In My.Application.OpenForms
                Forms += Form.Name + "|"
            Next

            ' Drops the trailing separator: "Frm_Main|Frm_A|" becomes "Frm_Main|Frm_A" and splits
            ' into two names. With no open forms, the length passed is -1 and the catch path runs.
            Forms = Left(Forms, Len(Forms) - 1)
            Dim Form_Names() As String = Split(Forms, "|")
            For k As Integer = Form_Names.Length To 1 Step -1
                Form_Name = Form_Names(k - 1)
                If Form_Name = CStr(d) Then
                    My.Application.OpenForms(Form_Name).Close()
                End If
            Next


            SharedState.RuntimeState.FormsCloseFinished = True
        Catch ex As Exception
            SharedState.RuntimeState.FormsCloseFinished = True
            MsgBox("关闭窗体时产生错误：" & ex.Message, vbExclamation + vbOKOnly, "系统提示")
        End Try
    End Sub


    ''' <summary>
    ''' Cuts each corner with a 6-pixel diagonal. For a 200x100 form the top edge runs from (6,0) to
    ''' (194,0) and the right edge from (200,6) to (200,94). CloseAllFigures joins the ends. Width
    ''' and Height are read when the routine runs, so it must be called again after a resize.
    ''' </summary>
    Public Sub SetFormRoundCorners(ByVal d As Object)
        Dim gPath As Drawing2D.GraphicsPath

        Try

            Dim formSender As Form = d
            Dim borderWidth As Integer = 6

            gPath = New Drawing2D.GraphicsPath
            gPath.AddLine(borderWidth, 0, formSender.Width - borderWidth, 0)
            gPath.AddLine(formSender.Width, borderWidth, formSender.Width, formSender.Height - borderWidth)
            gPath.AddLine(formSender.Width - borderWidth, formSender.Height, borderWidth, formSender.Height)
            gPath.AddLine(0, formSender.Height - borderWidth, 0, borderWidth)
            gPath.CloseAllFigures()

            If FormBorderPath IsNot Nothing Then FormBorderPath.Dispose()
            FormBorderPath = New Drawing2D.GraphicsPath
            FormBorderPath.AddLine(borderWidth, 0, formSender.Width - borderWidth, 0)
            FormBorderPath.AddLine(formSender.Width - 1, borderWidth, formSender.Width - 1, formSender.Height - borderWidth)
            FormBorderPath.AddLine(formSender.Width - borderWidth, formSender.Height - 1, borderWidth, formSender.Height - 1)
            FormBorderPath.AddLine(0, formSender.Height - borderWidth, 0, borderWidth)
            FormBorderPath.CloseAllFigures()

            ' gPath is disposed only after the Region has been built from it.
            formSender.Region = New Region(gPath)
            gPath.Dispose()
            formSender = Nothing

        Catch ex As Exception
            MsgBox("设置窗体圆角时产生错误：" & ex.Message, vbExclamation + vbOKOnly, "系统提示")
        End Try

    End Sub


End Module
End Namespace
