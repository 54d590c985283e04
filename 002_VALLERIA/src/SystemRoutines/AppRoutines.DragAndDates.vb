' Shared Windows Forms helpers: dragging a form with snapping to the screen edges, accepting one
' dropped media file into a text box, and rewriting date-like values as formatted text.
' MoveDockedForm measures each drag step as the current mouse position minus
' MouseDownX/MouseDownY. Nothing here assigns those two values, so the caller must record the
' press point before it forwards move events. Each routine catches its own exceptions and shows
' them in a message box instead of passing them on, except for the casts done before a Try.
Imports VALLERIA
Namespace Global.SystemRoutines
Partial Module AppRoutines


    ''' <summary>
    ''' 拖动窗体，并让窗体停靠在屏幕的边缘
    ''' </summary>
    Public Sub MoveDockedForm(ByVal sender As Object, ByVal button As System.Windows.Forms.MouseButtons, ByVal mouseX As Integer, ByVal mouseY As Integer, Optional ByVal isCanExchange As Boolean = True, Optional ByVal IsSuper As Boolean = False)
        Dim DockedX As Boolean = False ' 水平方向已停靠
        Dim DockedY As Boolean = False ' 垂直方向已停靠
        Dim ScreenHeight, ScreenWidth As Integer
        Dim moveForm As Form ' 正在移动的窗体
        Dim WorkArea As Rectangle
        Dim Position As Point
        Dim superForm As Form
        Dim purview, current As Point ' 窗体的当前位置
        Dim CanMove As Boolean
        Try
            ' With no movement from the press point every delta would be zero, so the call does
            ' nothing.
            If MouseDownX = mouseX And MouseDownY = mouseY Then '在同一点不执行
                Exit Sub
            End If

            If button = MouseButtons.Left Then
                moveForm = CType(sender, Form)
                ' Only Width and Height of the primary working area are used, so the left and top
                ' edges are treated as 0.
                WorkArea = My.Computer.Screen.WorkingArea
                ScreenWidth = WorkArea.Width
                WorkArea = My.Computer.Screen.WorkingArea
                ScreenHeight = WorkArea.Height

                ' With snapping turned off, the form follows the raw mouse delta on both axes.
                If Not isCanExchange Then ' 不停靠，跟随鼠标移动
                    moveForm.Location = New Point(moveForm.Location.X + mouseX - MouseDownX, moveForm.Location.Y + mouseY - MouseDownY)
                    Exit Sub
                End If

                ' Super mode snaps only to the top and bottom, and the horizontal delta is always
                ' applied. superForm is the same object as moveForm.
                If IsSuper Then ' 只在垂直方向停靠
                    superForm = CType(sender, Form)
                    Position = superForm.Location
                    ' Example: a form dragged to Y = -15 is pinned at Y = 0.
                    CanMove = Position.Y <= 0
                    If CanMove Then ' 停靠在屏幕顶端
                        superForm.Location = New Point(superForm.Location.X, 0)
                        DockedY = True
                    End If
                    Position = superForm.Location
                    ' A form pinned at the top is released only by a downward drag. An upward
                    ' delta leaves it at 0. Setting DockedY here stops the free-follow step from
                    ' adding the same delta a second time.
                    CanMove = Position.Y = 0 And mouseY - MouseDownY > 0
                    If CanMove Then ' 从顶端向下离开
                        superForm.Location = New Point(superForm.Location.X, superForm.Location.Y + mouseY - MouseDownY)
                        DockedY = True
                    End If
                    purview = superForm.Location
                    ' Example: with a working height of 1040, a form 300 high at Y = 750 reaches
                    ' 1050, so it is moved to Y = 740.
                    CanMove = purview.Y + superForm.Height >= ScreenHeight
                    If CanMove Then ' 停靠在屏幕底部
                        superForm.Location = New Point(superForm.Location.X, ScreenHeight - superForm.Height)
                        DockedY = True
                    End If
                    purview = superForm.Location
                    CanMove = purview.Y + superForm.Height = ScreenHeight And mouseY - MouseDownY < 0
                    If CanMove Then ' 从底部向上离开
                        superForm.Location = New Point(superForm.Location.X, superForm.Location.Y + mouseY - MouseDownY)
                        DockedY = True
                    End If
                    purview = superForm.Location
                    superForm.Location = New Point(purview.X + mouseX - MouseDownX, superForm.Location.Y)
                    ' Vertical follow happens only when no snap or release branch ran, so the
                    ' delta is applied at most once.
                    CanMove = Not DockedY
                    If CanMove Then
                        superForm.Location = New Point(superForm.Location.X, superForm.Location.Y + mouseY - MouseDownY)
                    End If
                    Exit Sub
                End If

                ' 水平方向
                purview = moveForm.Location
                ' The checks run in a fixed order: snap left, leave left, snap right, leave right.
                ' Each one re-reads Location because an earlier branch may already have moved the
                ' form.
                CanMove = purview.X <= 0
                If CanMove Then ' 停靠在屏幕左边
                    moveForm.Location = New Point(0, moveForm.Location.Y)
                    DockedX = True
                End If
                purview = moveForm.Location
                ' A rightward drag releases a form pinned at X = 0. DockedX is set so the later
                ' free-follow step does not move it again.
                CanMove = purview.X = 0 And mouseX - MouseDownX > 0
                If CanMove Then ' 鼠标从左到右
                    moveForm.Location = New Point(moveForm.Location.X + mouseX - MouseDownX, moveForm.Location.Y)
                    DockedX = True
                End If
                purview = moveForm.Location
                ' Example: with a working width of 1920, a form 400 wide at X = 1530 ends at 1930,
                ' so it snaps to X = 1520.
                CanMove = purview.X + moveForm.Width >= ScreenWidth
                If CanMove Then ' 停靠在屏幕右边
                    moveForm.Location = New Point(ScreenWidth - moveForm.Width, moveForm.Location.Y)
                    DockedX = True
                End If
                purview = moveForm.Location
                ' Only a leftward drag frees a form that sits exactly on the right edge.
                CanMove = purview.X + moveForm.Width = ScreenWidth And mouseX - MouseDownX < 0
                If CanMove Then ' 鼠标从右到左
                    moveForm.Location = New Point(moveForm.Location.X + mouseX - MouseDownX, moveForm.Location.Y)
                    DockedX = True
                End If

                ' 垂直方向
                purview = moveForm.Location
                ' The vertical pass repeats the horizontal pattern for the top and bottom edges.
                CanMove = purview.Y <= 0
                If CanMove Then ' 停靠在屏幕顶端
                    moveForm.Location = New Point(moveForm.Location.X, 0)
                    DockedY = True
                End If
                purview = moveForm.Location
                CanMove = purview.Y = 0 And mouseY - MouseDownY > 0
                If CanMove Then ' 从顶端向下离开
                    moveForm.Location = New Point(moveForm.Location.X, moveForm.Location.Y + mouseY - MouseDownY)
                    DockedY = True
                End If
                purview = moveForm.Location
                CanMove = purview.Y + moveForm.Height >= ScreenHeight
                If CanMove Then ' 停靠在屏幕底部
                    moveForm.Location = New Point(moveForm.Location.X, ScreenHeight - moveForm.Height)
                    DockedY = True
                End If
                purview = moveForm.Location
                CanMove = purview.Y + moveForm.Height = ScreenHeight And mouseY - MouseDownY < 0
                If CanMove Then ' 从底部向上离开
                    moveForm.Location = New Point(moveForm.Location.X, moveForm.Location.Y + mouseY - MouseDownY)
                    DockedY = True
                End If

                ' 没有停靠时跟随鼠标移动
                purview = moveForm.Location
                ' Free following needs the form strictly inside both edges with no snap on that
                ' axis. A form touching an edge moves only through the release branches above.
                CanMove = purview.X > 0 And moveForm.Location.X + moveForm.Width < ScreenWidth And Not DockedX
                If CanMove Then
                    moveForm.Location = New Point(moveForm.Location.X + mouseX - MouseDownX, moveForm.Location.Y)
                End If
                current = moveForm.Location
                CanMove = current.Y > 0 And moveForm.Location.Y + moveForm.Height < ScreenHeight And Not DockedY
                If CanMove Then
                    moveForm.Location = New Point(moveForm.Location.X, moveForm.Location.Y + mouseY - MouseDownY)
                End If
                moveForm = Nothing
            End If
        Catch ex As Exception

            ' Any failure, such as a sender that is not a Form, is reported here and not rethrown.
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub
    ''' <summary>
    ''' 拖放一个媒体文件到文本框
    ''' </summary>
    Public Sub DropMediaFile(ByVal d As Object, ByVal s As Object, ByVal tabs As Object, ByVal m As Integer)
        Dim movies() As String
        Dim temp As String
        Dim ext As String
        Dim extPos As Integer
        Dim daorumovie As TabControl
        Dim yjx As String
        Try
            ' Extensions are matched by taking the last four characters in lower case and finding
            ' them anywhere in this list. So "song.MP3" gives ".mp3", and "clip.mpeg" gives
            ' "mpeg", which also occurs inside ".mpeg".
            yjx = ".mp3|.wav|.wma|.mpg|.mid|.midi|.mpeg|.avi|.wmv"

            ' d must be a DragEventArgs. The False argument asks only for native file-drop data,
            ' with no format conversion.
            Dim forlder As Boolean = CType(d, DragEventArgs).Data.GetDataPresent(DataFormats.FileDrop, False)

            If forlder Then
                movies = CType(CType(d, DragEventArgs).Data.GetData(DataFormats.FileDrop), String())
                ' A drop of several files is ignored, so only one path ever reaches the text box.
                If Not (movies.Length = 1) Then ' 只拖放一个文件
                    Exit Sub
                End If
                temp = movies(movies.Length - 1)
                ' An empty path ends the call before any extension test.
                If IsEmptyValue(temp) Then
                    Exit Sub
                End If
                ext = Right(temp, 4)
                ext = LCase(ext)
                extPos = InStr(yjx, ext)
                If extPos <= 0 Then
                    Exit Sub
                End If
                ' tabs is optional. When given, tab index m is brought forward before the text box
                ' is filled.
                If Not (tabs Is Nothing) Then
                    daorumovie = CType(tabs, TabControl)
                    If Not (daorumovie.SelectedIndex = m) Then
                        daorumovie.SelectTab(m)
                    End If
                    daorumovie = Nothing
                End If
                ' s must be a TextBox, and it receives the full dropped path.
                CType(s, TextBox).Text = temp
            End If
        Catch ex As Exception

            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try

    End Sub
    ''' <summary>
    ''' 检测传入的文字时是否为日期，如果是则转换为给定的日期格式，比如yyyy-MM-dd，默认为yyyy-MM-dd
    ''' </summary>
    ''' <param name="h"></param>
    ''' <param name="Tfmt"></param>
    ''' <returns></returns>
    Public Function ifDate(ByVal h As Object, Optional ByVal Tfmt As String = "yyyy-MM-dd") As String
        ' This cast sits outside the Try, so an argument that is not a String raises an exception
        ' to the caller instead of showing a message box.
        Dim he As String = DirectCast(h, String)
        Try

            ' Text that IsDate rejects is returned unchanged. Accepted text is parsed with CDate
            ' and rewritten with Tfmt, which by default keeps only the date part.
            If IsDate(h) Then
                he = Format(CDate(DirectCast(h, String)), Tfmt)
            End If
        Catch ex As Exception

            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
        Return he
    End Function


    ''' <summary>
    ''' Returns h converted with CStr. When IsDate accepts h, it is instead rendered as a date with
    ''' a 24-hour time to the second.
    ''' </summary>
    Public Function IfH(ByVal h As Object) As String
        ' CStr accepts any convertible value, not just strings, but it runs before the Try, so a
        ' value that cannot be converted reaches the caller as an exception.
        Dim he As String = CStr(h)
        Try

            ' IsDate accepts both Date values and date-like text, and CDate turns either one into
            ' a Date before formatting.
            If IsDate(h) Then
                he = Format(CDate(h), "yyyy-MM-dd HH:mm:ss")
            End If
        Catch ex As Exception

            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
        Return he
    End Function
End Module
End Namespace
