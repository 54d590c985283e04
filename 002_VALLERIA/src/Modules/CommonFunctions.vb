' Shared UI helpers for a Windows Forms app: short sound cues played through the main form,
' opacity fades and slide animations for forms, and opening the number keyboard and subject tree
' forms for an input control. The sound helpers stop what the main form is playing, start a clip
' from the configured sound folder, then keep processing window messages for about a second before
' returning. The animation helpers block the caller until their loops finish, refreshing the
' target after each step. Every helper catches exceptions and shows the message in a box instead
' of rethrowing.
Imports VALLERIA
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports ADODB
Namespace Global.Modules
Partial Module CommonFunctions

    ''' <summary>
    ''' Plays ClickButton.wav and holds the caller for about one second.
    ''' </summary>
    Sub PlayClickButtonSound()
        Try
            With My.Forms.Frm_Main
                Dim nTicks As Integer
                Dim TicksFlag As Boolean
                Dim strFileName As String

                .StopBackgroundSound()
                strFileName = GlobalData.SystemVariables.SoundFilePath & "\ClickButton.wav"
                .PlayBackgroundSound(strFileName, False, False)

                '加按钮音效后，发现对于性能要求不是很高的机台，会出现明显延迟
                '所以加如下程序，等一秒才执行
                nTicks = Environment.TickCount
                ' The loop runs while no more than 1000 ms have passed since nTicks. DoEvents
                ' keeps the UI painting and handling input during the wait, so the caller is held
                ' back without freezing the window.
                TicksFlag = (Environment.TickCount - nTicks) <= 1000
                Do While TicksFlag
                    System.Windows.Forms.Application.DoEvents()
                    TicksFlag = (Environment.TickCount - nTicks) <= 1000
                Loop

            End With

        Catch exp As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & exp.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as PlayClickButtonSound, but with ClosePage.wav.
    ''' </summary>
    Sub PlayCloseFormSound()
        Try
            With My.Forms.Frm_Main
                Dim TicksFlag As Boolean
                Dim strFileName As String
                Dim nTicks As Integer

                .StopBackgroundSound()
                strFileName = GlobalData.SystemVariables.SoundFilePath & "\ClosePage.wav"
                .PlayBackgroundSound(strFileName, False, False)

                '加按钮音效后，发现对于性能要求不是很高的机台，会出现明显延迟
                '所以加如下程序，等一秒才执行
                nTicks = Environment.TickCount
                TicksFlag = (Environment.TickCount - nTicks) <= 1000
                Do While TicksFlag
                    System.Windows.Forms.Application.DoEvents()
                    TicksFlag = (Environment.TickCount - nTicks) <= 1000
                Loop

            End With

        Catch exp As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & exp.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub

    ''' <summary>
    ''' With "in", opacity steps 0.1, 0.2 … 0.9, pausing 50 ms at each of the nine steps, then jumps
    ''' to 1. With "out", it steps 0.9 down to 0.1 and stays at 0.1. Any other text does nothing,
    ''' and a DesType that is not a String fails the DirectCast and goes to the message box.
    ''' </summary>
    Sub SetDynamicFormOpacity(ByVal DesControl As Object, ByVal DesType As Object)
        Dim nOpacity As Integer
        Dim nOpacity1 As Integer
        Dim CurrentDesType As String

        Try
            CurrentDesType = DirectCast(DesType, String)

            If CurrentDesType = "in" Then
                nOpacity = 10
                Do
                    CType(DesControl, Form).Opacity = nOpacity / 100
                    CType(DesControl, Control).Refresh()
                    Threading.Thread.Sleep(50)
                    nOpacity = nOpacity + 10
                Loop While nOpacity <= 90
                ' The loop stops after 0.9, so this final step makes the form fully opaque.
                CType(DesControl, Form).Opacity = 1
            ElseIf CurrentDesType = "out" Then
                nOpacity1 = 90
                Do
                    CType(DesControl, Form).Opacity = nOpacity1 / 100
                    CType(DesControl, Control).Refresh()
                    Threading.Thread.Sleep(50)
                    nOpacity1 = nOpacity1 - 10
                Loop While nOpacity1 >= 10
            End If
        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the position at once, with no animation steps.
    ''' </summary>
    Sub DynamicMoveForm(ByVal Form As Object, ByVal nX As Integer, ByVal nY As Integer)
        Try
            CType(Form, System.Windows.Forms.Form).Location = New System.Drawing.Point(nX, nY)
        Catch err As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & err.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub

    ''' <summary>
    ''' Hides the form and parks it one pixel below the full screen height. This is the same Top
    ''' that the "in" branch of SetDynamicFormEeffect2 starts from.
    ''' </summary>
    Sub RollOutForm(ByVal Form As Object, ByVal DestX As Integer)
        Try
            Dim sTopLine As Integer

            sTopLine = My.Computer.Screen.Bounds.Height + 1

            With CType(Form, System.Windows.Forms.Form)
                .Visible = False

                .Location = New System.Drawing.Point(DestX, sTopLine)
            End With
        Catch Err As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & Err.Message, MsgBoxStyle.Exclamation, "持家系统提示")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Every member access here is late-bound on Object, so DesControl needs Visible, Left, Top,
    ''' Height and Refresh at run time. The control is made visible before it moves.
    ''' </summary>
    Sub SetDynamicFormEeffect2(ByVal DesControl As Object, ByVal DestX As Object, ByVal OffsetHeight As Object, ByVal DesType As Object)
        Dim AreaHeight As Object
        Dim FormHeight As Object
        Dim TaskBarHeight As Object
        Dim VisibleHeight As Object
        Dim StartTop As Object
        Dim Rec As Rectangle
        Dim CurrentDesType As Object
        Dim ft As Object
        Try
            DesControl.Visible = True

            Rec = My.Computer.Screen.WorkingArea
            AreaHeight = Rec.Height

            Rec = My.Computer.Screen.Bounds
            TaskBarHeight = Rec.Height - AreaHeight

            ' WorkingArea height plus the taskbar gap equals the full screen height, so StartTop
            ' is one pixel below the screen.
            StartTop = AreaHeight + TaskBarHeight + 1

            ft = DesControl.Top

            FormHeight = DesControl.Height
            ' OffsetHeight pixels at the bottom of the form stay below the working area when the
            ' slide-in ends.
            VisibleHeight = FormHeight - OffsetHeight

            DesControl.Left = DestX

            CurrentDesType = DesType

            If CurrentDesType = "in" Then
                DesControl.Top = StartTop

                Do While DesControl.Top > (AreaHeight - VisibleHeight)
                    DesControl.Top -= 10

                    DesControl.Refresh()
                Loop

                ' With AreaHeight 1040, Height 300 and OffsetHeight 20, VisibleHeight is 280, the
                ' loop stops at 760 or less, and the form settles at 1040 - 280 = 760.
                DesControl.Top = AreaHeight - VisibleHeight
            ElseIf CurrentDesType = "out" Then
                ' Moves down 10 px per step with no pause, so the speed depends only on how fast
                ' Refresh runs. The line after the loop snaps the form to exactly StartTop.
                Do While DesControl.Top < StartTop
                    DesControl.Top += 10

                    DesControl.Refresh()
                Loop

                DesControl.Top = StartTop
            End If
        Catch err As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & err.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub

    Sub SetNumberKeyboardPosition(ByVal objForm As Object, ByVal objControl As Object, Optional ByVal OffsetValueY As Integer = 0, Optional ByVal OffsetValueX As Integer = 0)
        Dim XPos As Integer
        Dim YPos As Integer
        Try
            ' Read-only or disabled boxes get no keyboard. The control must be a TextBoxBase for
            ' this check and a TextBox for the assignment below.
            Dim InputBoxReadOnly As Boolean = CType(objControl, TextBoxBase).ReadOnly Or Not CType(objControl, Control).Enabled

            If InputBoxReadOnly Then
                Exit Sub
            End If

            With CType(objForm, Form)
                My.Forms.Frm_Number_Keyboard.NumberTextBox = CType(objControl, TextBox)

                '//计算虚拟键盘相对于应用程序界面的位置
                XPos = CType(objControl, Control).Left + .Left + OffsetValueX

                '//计算虚拟键盘相对于屏幕的绝对位置
                YPos = CType(objControl, Control).Top + .Top + (.Height - .ClientRectangle.Height) + CType(objControl, Control).Height + OffsetValueY

                ' Worked example: form Top 100, Height 600, client height 570, control Top 200,
                ' Height 30, no offset. YPos is 200 + 100 + 30 + 30 = 360, so the keyboard opens
                ' right under the box's bottom edge.
                My.Forms.Frm_Number_Keyboard.xPos = XPos

                My.Forms.Frm_Number_Keyboard.yPos = YPos

                ' Show does not block, so this method returns while the keyboard is still open.
                My.Forms.Frm_Number_Keyboard.Show()
            End With

        Catch Err As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & Err.Message, MsgBoxStyle.Exclamation, "持家系统提示")
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' If the tree form is already visible, the method returns and nothing changes. Otherwise the
    ''' parent form, the id and value controls, and the filter are handed to it before ShowDialog,
    ''' which blocks until the tree form closes.
    ''' </summary>
    Sub SetSubjectTreePosition(ByVal InFormPare As Object, ByVal objControl As Object, ByVal objValueControl As Object, Optional ByVal strFilterType As String = "")
        Try
            With My.Forms.Frm_Subject_Tree
                If .Visible Then
                    Exit Sub
                End If

                .InParentForm = CType(InFormPare, Form)

                .IdTextControl = CType(objControl, Control)

                .ValueTextControl = CType(objValueControl, Control)

                .strFilterItemType = strFilterType

                .ShowDialog()

            End With
        Catch Err As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & Err.Message, MsgBoxStyle.Exclamation, "持家系统提示")
            Exit Sub
        End Try
    End Sub
End Module
End Namespace
