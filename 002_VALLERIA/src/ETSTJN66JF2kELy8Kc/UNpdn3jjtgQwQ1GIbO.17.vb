Imports VALLERIA
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Imports ADODB
Imports System.Drawing.Imaging

Imports System.Drawing
Imports ADODB.CursorTypeEnum
Imports ADODB.LockTypeEnum
Imports System.Management

Namespace Global.ETSTJN66JF2kELy8Kc
Partial Module UNpdn3jjtgQwQ1GIbO
	''' <summary>
	''' With n False the form moves without snapping. With o True only the top and bottom snap, and
	''' X moves freely.
	''' </summary>
	Public Sub h0rxHNrngam(ByVal d As Object, ByVal e As System.Windows.Forms.MouseButtons, ByVal h As Integer, ByVal m As Integer, Optional ByVal n As Boolean = True, Optional ByVal o As Boolean = False)
        Dim snappedX As Boolean = False
        Dim snappedY As Boolean = False
        Dim screenHeight As Integer
        Dim screenWidth As Integer
        Dim frm As Form
        Dim area As Rectangle
        Dim vForm As Form
        Dim hit As Boolean
        Dim flag As Boolean
        Try
            ' There is no movement since the reference point, so there is nothing to do.
            flag = yDjxHjScWAi = h And pKJxHbck0UH = m
            If flag Then
                Return
            End If

            flag = e = System.Windows.Forms.MouseButtons.Left
            If Not flag Then
                Return
            End If

            frm = CType(d, Form)
            ' The working area excludes the taskbar, so snapping stops at its edge.
            area = My.Computer.Screen.WorkingArea
            screenWidth = area.Width
            area = My.Computer.Screen.WorkingArea
            screenHeight = area.Height

            flag = Not n
            If flag Then
                frm.Location = New Point(frm.Location.X + h - yDjxHjScWAi, frm.Location.Y + m - pKJxHbck0UH)
                Return
            End If

            flag = o
            If flag Then
                vForm = CType(d, Form)
                hit = vForm.Location.Y <= 0
                If hit Then
                    vForm.Location = New Point(vForm.Location.X, 0)
                    snappedY = True
                End If
                ' Checked right after the clamp, so a form held at the top edge is released only
                ' once the pointer moves down. The bottom check releases on upward movement.
                hit = vForm.Location.Y = 0 And m - pKJxHbck0UH > 0
                If hit Then
                    vForm.Location = New Point(vForm.Location.X, vForm.Location.Y + m - pKJxHbck0UH)
                    snappedY = True
                End If
                hit = vForm.Location.Y + vForm.Height >= screenHeight
                If hit Then
                    ' For example, a working-area height of 1040, form height of 300 and Y of 760
                    ' give a bottom of 1060, so Y becomes 740.
                    vForm.Location = New Point(vForm.Location.X, screenHeight - vForm.Height)
                    snappedY = True
                End If
                hit = vForm.Location.Y + vForm.Height = screenHeight And m - pKJxHbck0UH < 0
                If hit Then
                    vForm.Location = New Point(vForm.Location.X, vForm.Location.Y + m - pKJxHbck0UH)
                    snappedY = True
                End If
                vForm.Location = New Point(vForm.Location.X + h - yDjxHjScWAi, vForm.Location.Y)
                ' Y has already changed when an edge check fired, so the delta is added only here,
                ' to avoid applying it twice.
                hit = Not snappedY
                If hit Then
                    vForm.Location = New Point(vForm.Location.X, vForm.Location.Y + m - pKJxHbck0UH)
                End If
                Return
            End If

            hit = frm.Location.X <= 0
            If hit Then
                frm.Location = New Point(0, frm.Location.Y)
                snappedX = True
            End If
            hit = frm.Location.X = 0 And h - yDjxHjScWAi > 0
            If hit Then
                frm.Location = New Point(frm.Location.X + h - yDjxHjScWAi, frm.Location.Y)
                snappedX = True
            End If
            hit = frm.Location.X + frm.Width >= screenWidth
            If hit Then
                frm.Location = New Point(screenWidth - frm.Width, frm.Location.Y)
                snappedX = True
            End If
            hit = frm.Location.X + frm.Width = screenWidth And h - yDjxHjScWAi < 0
            If hit Then
                frm.Location = New Point(frm.Location.X + h - yDjxHjScWAi, frm.Location.Y)
                snappedX = True
            End If

            hit = frm.Location.Y <= 0
            If hit Then
                frm.Location = New Point(frm.Location.X, 0)
                snappedY = True
            End If
            hit = frm.Location.Y = 0 And m - pKJxHbck0UH > 0
            If hit Then
                frm.Location = New Point(frm.Location.X, frm.Location.Y + m - pKJxHbck0UH)
                snappedY = True
            End If
            hit = frm.Location.Y + frm.Height >= screenHeight
            If hit Then
                frm.Location = New Point(frm.Location.X, screenHeight - frm.Height)
                snappedY = True
            End If
            hit = frm.Location.Y + frm.Height = screenHeight And m - pKJxHbck0UH < 0
            If hit Then
                frm.Location = New Point(frm.Location.X, frm.Location.Y + m - pKJxHbck0UH)
                snappedY = True
            End If

            ' Moves freely only while strictly inside the area and not snapped. A snapped axis
            ' already got its position above.
            hit = frm.Location.X > 0 And frm.Location.X + frm.Width < screenWidth And Not snappedX
            If hit Then
                frm.Location = New Point(frm.Location.X + h - yDjxHjScWAi, frm.Location.Y)
            End If
            hit = frm.Location.Y > 0 And frm.Location.Y + frm.Height < screenHeight And Not snappedY
            If hit Then
                frm.Location = New Point(frm.Location.X, frm.Location.Y + m - pKJxHbck0UH)
            End If

            frm = Nothing

        Catch ex As Exception

            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(794946) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(794982))

        End Try
	End Sub

	Public Sub K32xHQgmLTd(ByVal d As Object, ByVal e As Object, ByVal h As Object, ByVal m As Integer)
        Dim files() As String
        Dim fileName As String
        Dim ext As String
        Dim pos As Integer
        Dim tabs As TabControl
        Dim ok As Boolean
        Dim needSelect As Boolean
        Dim allowedExt As String
        Try
            allowedExt = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(794998)

            ok = CType(d, DragEventArgs).Data.GetDataPresent(System.Windows.Forms.DataFormats.FileDrop, False)
            If Not ok Then
                Return
            End If

            files = CType(CType(d, DragEventArgs).Data.GetData(System.Windows.Forms.DataFormats.FileDrop), String())

            ' Anything other than exactly one dropped file is ignored, so the index below always
            ' takes that single entry.
            ok = Not (files.Length = 1)
            If ok Then
                Return
            End If

            fileName = files(files.Length - 1)

            ' A True result from KntxQzGMOsb rejects the file.
            ok = KntxQzGMOsb(fileName)
            If ok Then
                Return
            End If

            ' Only the last four characters are lowercased and searched for in allowedExt. For
            ' example, "Data.CSV" gives ".csv". A three-letter extension with its dot fills that
            ' length.
            ext = Right(fileName, 4)
            ext = LCase(ext)
            pos = InStr(allowedExt, ext, CompareMethod.Binary)
            ok = pos <= 0
            If ok Then
                Return
            End If

            ' The tab switches before the text is set. If SelectTab rejects the index, it throws
            ' into the Catch and the text box is left unchanged.
            ok = Not (h Is Nothing)
            If ok Then
                tabs = CType(h, TabControl)
                needSelect = Not (tabs.SelectedIndex = m)
                If needSelect Then
                    tabs.SelectTab(m)
                End If
                tabs = Nothing
            End If
            CType(e, TextBox).Text = fileName
        Catch ex As Exception
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(795094) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(795130))
        End Try
	End Sub
	Public Function pwnxHggTBmL(ByVal d As Object, Optional ByVal e As String = "yyyy-MM-dd") As String
        ' This cast is outside the Try, so a d that is not a String throws to the caller. Nothing
        ' comes back as Nothing.
        pwnxHggTBmL = DirectCast(d, String)
        Try
            ' IsDate and CDate follow the current culture, so the same text may parse differently
            ' on another locale. Non-date text is returned as given.
            If IsDate(d) Then
                pwnxHggTBmL = Strings.Format(CDate(DirectCast(d, String)), e)
            End If
        Catch ex As Exception
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(795146) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(795182))
        End Try
	End Function

	Public Function MhHxHHBn392(ByVal d As Object) As String
        ' This implicit conversion is outside the Try. Unlike the function above, d may be a Date
        ' value as well as text.
        MhHxHHBn392 = d
        Try
            If IsDate(d) Then
                MhHxHHBn392 = Strings.Format(CDate(d), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(795198))
            End If
        Catch ex As Exception
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(795240) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(795276))
        End Try
    End Function
End Module
End Namespace
