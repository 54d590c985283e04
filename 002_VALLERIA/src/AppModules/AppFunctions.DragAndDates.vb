' Helpers for a Windows Forms interface: dragging a form with optional edge snapping, accepting
' one dropped file into a text box, and turning date values into formatted text. MoveFormWithSnap
' only reads the shared MouseDownX and MouseDownY values, so whatever handles mouse-down must
' store them before mouse-move events call it. HandleFileDrop runs its checks in order and exits
' at the first one that fails. Each method catches its own exceptions and shows a message box
' built from looked-up text; only the first assignment in the two date functions sits outside that
' handling.
Imports VALLERIA
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Imports ADODB
Imports System.Drawing.Imaging

Imports System.Drawing
Imports ADODB.CursorTypeEnum
Imports ADODB.LockTypeEnum
Imports System.Management

Namespace Global.AppModules
Partial Module AppFunctions
	''' <summary>
	''' With snapToEdges False the form moves without snapping. With snapVerticalOnly True only the top and bottom snap, and
	''' X moves freely.
	''' </summary>
	Public Sub MoveFormWithSnap(ByVal formObj As Object, ByVal button As System.Windows.Forms.MouseButtons, ByVal x As Integer, ByVal y As Integer, Optional ByVal snapToEdges As Boolean = True, Optional ByVal snapVerticalOnly As Boolean = False)
        ' snappedX and snappedY record that an edge rule has already placed the form on that axis,
        ' so the free-move step at the end does not add the drag offset a second time.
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
            ' The drag offset is x minus MouseDownX, and y minus MouseDownY. When the pointer has
            ' not moved from the stored point, there is nothing to do.
            flag = MouseDownX = x And MouseDownY = y
            If flag Then
                Return
            End If

            flag = button = System.Windows.Forms.MouseButtons.Left
            If Not flag Then
                Return
            End If

            frm = CType(formObj, Form)
            ' Edges are measured against the size of the primary screen's working area, with its
            ' left and top taken as 0.
            area = My.Computer.Screen.WorkingArea
            screenWidth = area.Width
            area = My.Computer.Screen.WorkingArea
            screenHeight = area.Height

            flag = Not snapToEdges
            If flag Then
                frm.Location = New Point(frm.Location.X + x - MouseDownX, frm.Location.Y + y - MouseDownY)
                Return
            End If

            flag = snapVerticalOnly
            If flag Then
                vForm = CType(formObj, Form)
                ' Each edge is clamped first and then released. A form at the top leaves it only
                ' when the vertical offset is positive, meaning the drag points down. A form at
                ' the bottom leaves it only when the offset is negative.
                hit = vForm.Location.Y <= 0
                If hit Then
                    vForm.Location = New Point(vForm.Location.X, 0)
                    snappedY = True
                End If
                hit = vForm.Location.Y = 0 And y - MouseDownY > 0
                If hit Then
                    vForm.Location = New Point(vForm.Location.X, vForm.Location.Y + y - MouseDownY)
                    snappedY = True
                End If
                hit = vForm.Location.Y + vForm.Height >= screenHeight
                If hit Then
                    vForm.Location = New Point(vForm.Location.X, screenHeight - vForm.Height)
                    snappedY = True
                End If
                hit = vForm.Location.Y + vForm.Height = screenHeight And y - MouseDownY < 0
                If hit Then
                    vForm.Location = New Point(vForm.Location.X, vForm.Location.Y + y - MouseDownY)
                    snappedY = True
                End If
                ' In this mode the horizontal offset is always applied, whatever happened on the
                ' vertical axis.
                vForm.Location = New Point(vForm.Location.X + x - MouseDownX, vForm.Location.Y)
                hit = Not snappedY
                If hit Then
                    vForm.Location = New Point(vForm.Location.X, vForm.Location.Y + y - MouseDownY)
                End If
                Return
            End If

            ' Take a working area 1920 wide and a form 400 wide. An X of -5 is clamped to 0, and
            ' if the pointer moved 10 to the right, the next rule moves the form to 10. An X of
            ' 1530 puts the right side at 1930, so the form is clamped to 1520.
            hit = frm.Location.X <= 0
            If hit Then
                frm.Location = New Point(0, frm.Location.Y)
                snappedX = True
            End If
            hit = frm.Location.X = 0 And x - MouseDownX > 0
            If hit Then
                frm.Location = New Point(frm.Location.X + x - MouseDownX, frm.Location.Y)
                snappedX = True
            End If
            hit = frm.Location.X + frm.Width >= screenWidth
            If hit Then
                frm.Location = New Point(screenWidth - frm.Width, frm.Location.Y)
                snappedX = True
            End If
            hit = frm.Location.X + frm.Width = screenWidth And x - MouseDownX < 0
            If hit Then
                frm.Location = New Point(frm.Location.X + x - MouseDownX, frm.Location.Y)
                snappedX = True
            End If

            hit = frm.Location.Y <= 0
            If hit Then
                frm.Location = New Point(frm.Location.X, 0)
                snappedY = True
            End If
            hit = frm.Location.Y = 0 And y - MouseDownY > 0
            If hit Then
                frm.Location = New Point(frm.Location.X, frm.Location.Y + y - MouseDownY)
                snappedY = True
            End If
            hit = frm.Location.Y + frm.Height >= screenHeight
            If hit Then
                frm.Location = New Point(frm.Location.X, screenHeight - frm.Height)
                snappedY = True
            End If
            hit = frm.Location.Y + frm.Height = screenHeight And y - MouseDownY < 0
            If hit Then
                frm.Location = New Point(frm.Location.X, frm.Location.Y + y - MouseDownY)
                snappedY = True
            End If

            ' Free movement happens only when the form lies strictly inside the area on that axis
            ' and no edge rule touched it. A form sitting exactly on an edge and dragged further
            ' outward therefore stays where it is.
            hit = frm.Location.X > 0 And frm.Location.X + frm.Width < screenWidth And Not snappedX
            If hit Then
                frm.Location = New Point(frm.Location.X + x - MouseDownX, frm.Location.Y)
            End If
            hit = frm.Location.Y > 0 And frm.Location.Y + frm.Height < screenHeight And Not snappedY
            If hit Then
                frm.Location = New Point(frm.Location.X, frm.Location.Y + y - MouseDownY)
            End If

            frm = Nothing

        Catch ex As Exception

            ' The caption and message prefix come from the lookup table, and the exception text is
            ' appended to the prefix.
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(794946) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(794982))

        End Try
	End Sub

	Public Sub HandleFileDrop(ByVal dragArgs As Object, ByVal txt As Object, ByVal tabCtrl As Object, ByVal tabIndex As Integer)
        Dim files() As String
        Dim fileName As String
        Dim ext As String
        Dim pos As Integer
        Dim tabs As TabControl
        Dim ok As Boolean
        Dim needSelect As Boolean
        Dim allowedExt As String
        Try
            allowedExt = StringLookup.HiddenStringTable.GetHiddenText(794998)

            ' Passing False means only data already in the file-drop format is accepted, with no
            ' conversion from other formats.
            ok = CType(dragArgs, DragEventArgs).Data.GetDataPresent(System.Windows.Forms.DataFormats.FileDrop, False)
            If Not ok Then
                Return
            End If

            files = CType(CType(dragArgs, DragEventArgs).Data.GetData(System.Windows.Forms.DataFormats.FileDrop), String())

            ' Drops of zero files or of several files are ignored, so the last index below always
            ' points at the single dropped file.
            ok = Not (files.Length = 1)
            If ok Then
                Return
            End If

            fileName = files(files.Length - 1)

            ' A True result from IsEmptyOrDbNull rejects the file.
            ok = IsEmptyOrDbNull(fileName)
            If ok Then
                Return
            End If

            ' The last four characters, lowercased, are searched for in the allowed text with a
            ' case-sensitive InStr, which returns 0 when they are absent. For example, Notes.TXT
            ' yields .txt. A name with a longer extension yields its last four letters without the
            ' dot, and any four-character piece found anywhere in the allowed text passes.
            ext = Right(fileName, 4)
            ext = LCase(ext)
            pos = InStr(allowedExt, ext, CompareMethod.Binary)
            ok = pos <= 0
            If ok Then
                Return
            End If

            ' The tab control is optional. When one is given, the target page is brought to the
            ' front before the text box is filled.
            ok = Not (tabCtrl Is Nothing)
            If ok Then
                tabs = CType(tabCtrl, TabControl)
                needSelect = Not (tabs.SelectedIndex = tabIndex)
                If needSelect Then
                    tabs.SelectTab(tabIndex)
                End If
                tabs = Nothing
            End If
            ' The path is written only after every check has passed.
            CType(txt, TextBox).Text = fileName
        Catch ex As Exception
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(795094) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(795130))
        End Try
	End Sub
	Public Function FormatDateByPattern(ByVal value As Object, Optional ByVal formatText As String = "yyyy-MM-dd") As String
        ' This cast is outside the Try, so a value that is not a String throws to the caller. Nothing
        ' comes back as Nothing.
        FormatDateByPattern = DirectCast(value, String)
        Try
            ' IsDate and CDate parse using the current culture, so the same text can be read
            ' differently on another machine. Text that is not a date is returned unchanged.
            If IsDate(value) Then
                FormatDateByPattern = Strings.Format(CDate(DirectCast(value, String)), formatText)
            End If
        Catch ex As Exception
            ' On a formatting error, the message box is shown and the unformatted text from the
            ' first assignment is still returned.
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(795146) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(795182))
        End Try
	End Function

	Public Function FormatDateTimeValue(ByVal value As Object) As String
        ' This implicit conversion is outside the Try. Unlike the function above, value may be a Date
        ' value as well as text.
        FormatDateTimeValue = value
        Try
            If IsDate(value) Then
                ' The pattern comes from the lookup table rather than from a parameter, so every
                ' caller gets the same layout.
                FormatDateTimeValue = Strings.Format(CDate(value), StringLookup.HiddenStringTable.GetHiddenText(795198))
            End If
        Catch ex As Exception
            ' After this message the caller still receives the value as converted before the Try.
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(795240) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(795276))
        End Try
    End Function
End Module
End Namespace
