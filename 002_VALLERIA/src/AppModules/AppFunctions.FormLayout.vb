' Helpers that play a short prompt sound, fade, position and slide forms, and open two shared
' pop-up forms (a number keyboard and a subject tree) bound to the caller's text boxes. Most
' arguments are late-bound Objects, so members are resolved at run time, and FlashToolBar reaches
' every member through CallByName. SetChildFormLocation and FlashToolBar both park a window one
' pixel below the primary screen's bottom edge. Every routine catches its own exceptions and
' reports them in a message box instead of rethrowing.
Imports VALLERIA
Imports System.Windows.Forms.Application


Namespace Global.AppModules
Partial Module AppFunctions

#Region "播放声音"
    ''' <summary>
    ''' Stops any background sound before starting the prompt so the two do not overlap, then waits
    ''' about one second before returning.
    ''' </summary>
    Public Sub PlayPromptSound()
        Dim k As Integer
        Dim soundPath As String
        Const conWaitTimeSpan As Integer = 1000
        Try
            With Frm_Main
                .StopBackgroundSound()
                ' The prompt file name is appended directly to the sound folder path, so that path
                ' must already end with a separator.
                soundPath = RuntimeState.SoundFolderPath & HiddenStringTable.GetHiddenText(782654)
                .PlayBackgroundSound(soundPath, False, False)

                k = Environment.TickCount
                ' The wait runs while elapsed ticks are at most 1000 ms; DoEvents keeps the UI
                ' painting and lets other event handlers run during the wait.
                Do While Environment.TickCount - k <= conWaitTimeSpan
                    DoEvents()
                Loop
            End With

            Exit Sub
        Catch ex As Exception
            MsgBox(HiddenStringTable.GetHiddenText(782686) & ex.Message, MsgBoxStyle.Exclamation, HiddenStringTable.GetHiddenText(782722))
        End Try
    End Sub
#End Region

#Region "设置窗体样式"
    ''' <summary>
    ''' One key fades the form in and another fades it out; a key matching neither case leaves the
    ''' form untouched.
    ''' </summary>
    Public Sub SetFormStyle(ByVal vntForm As Object, Optional ByVal strLoadKey As Object = "")
        Dim i As Integer
        Dim tmpOpacity As Integer
        Try
            Select Case CStr(strLoadKey)
                Case HiddenStringTable.GetHiddenText(782738)
                    ' Nine steps from 0.1 to 0.9, 50 ms each (about 450 ms), then fully opaque;
                    ' Refresh is needed because Sleep blocks the UI thread and no messages are
                    ' pumped between steps.
                    For tmpOpacity = 10 To 90 Step 10
                        vntForm.Opacity = tmpOpacity / 100
                        vntForm.Refresh()
                        System.Threading.Thread.Sleep(50)
                    Next
                    vntForm.Opacity = 1
                Case HiddenStringTable.GetHiddenText(782746)
                    ' The fade-out stops at 0.1 opacity and never reaches zero or hides the form.
                    For i = 90 To 10 Step -10
                        vntForm.Opacity = i / 100
                        vntForm.Refresh()
                        System.Threading.Thread.Sleep(50)
                    Next
            End Select
        Catch ex As Exception
            MsgBox(HiddenStringTable.GetHiddenText(782756) & ex.Message, MsgBoxStyle.Exclamation, HiddenStringTable.GetHiddenText(782792))
        End Try

    End Sub
#End Region

#Region "设定窗体位置"
    Public Sub SetFormLocation(ByVal vntForm As Object, ByVal X As Integer, ByVal Y As Integer)
        Try
            ' Any object with a settable Location that accepts a Point works here; for a top-level
            ' form X and Y are screen coordinates.
            vntForm.Location = New Point(X, Y)
            Exit Sub
        Catch ex As Exception
            MsgBox(HiddenStringTable.GetHiddenText(782808) & ex.Message, MsgBoxStyle.Exclamation, HiddenStringTable.GetHiddenText(782844))
        End Try

    End Sub
#End Region

#Region "设定子窗体的位置"
    Public Sub SetChildFormLocation(ByVal objForm As Object, ByVal intX As Integer)
        Try
            Dim PrimaryScreenRect As Rectangle = Screen.PrimaryScreen.Bounds
            Dim intY As Integer
            ' One pixel below the primary screen's full bounds, e.g. height 1080 gives Y = 1081,
            ' so the hidden form sits just off-screen at the caller's X.
            intY = PrimaryScreenRect.Height + 1
            With CType(objForm, Form)
                .Visible = False
                .Location = New Point(intX, intY)
            End With

            Exit Sub
        Catch ex As Exception
            MsgBox(HiddenStringTable.GetHiddenText(782860) & ex.Message, MsgBoxStyle.Exclamation, HiddenStringTable.GetHiddenText(782896))
        End Try
    End Sub
#End Region

#Region "闪烁显示工具条"
    Public Sub FlashToolBar(ByVal myObject As Object, ByVal vntValue As Object, ByVal vntOffset As Object, ByVal action As Object)
        Dim workAreaHeight As Object
        Dim objValue As Object
        Dim taskBarHeight As Object
        Dim visibleOffset As Object
        Dim hiddenTop As Object
        Dim screenRect As Rectangle
        Dim oldValue As Object

        Try
            CallByName(myObject, HiddenStringTable.GetHiddenText(782912), CallType.Let, True)
            screenRect = Screen.PrimaryScreen.WorkingArea
            workAreaHeight = screenRect.Height
            screenRect = Screen.PrimaryScreen.Bounds
            ' The taskbar height is the part of the bounds outside the working area, so hiddenTop
            ' always equals Bounds.Height + 1; e.g. 1080 and 1040 give 40 and 1081.
            taskBarHeight = screenRect.Height - workAreaHeight
            hiddenTop = workAreaHeight + taskBarHeight + 1
            oldValue = CallByName(myObject, HiddenStringTable.GetHiddenText(782930), CallType.Get)
            objValue = CallByName(myObject, HiddenStringTable.GetHiddenText(782940), CallType.Get)
            ' The slide-in target is workAreaHeight - visibleOffset; e.g. a value of 200 with
            ' offset 0 and a working height of 1040 gives 840.
            visibleOffset = objValue - vntOffset
            CallByName(myObject, HiddenStringTable.GetHiddenText(782956), CallType.Let, vntValue)
            Select Case action
                ' Starts at hiddenTop and decreases the value by 10 per pass, calling a method
                ' after each step, until the checked value no longer exceeds the target; the
                ' assignment after the loop snaps to the exact target because 10-pixel steps can
                ' overshoot.
                Case HiddenStringTable.GetHiddenText(782968)
                    CallByName(myObject, HiddenStringTable.GetHiddenText(782976), CallType.Let, hiddenTop)
                    Do While CallByName(myObject, HiddenStringTable.GetHiddenText(783024), CallType.Get) > workAreaHeight - visibleOffset
                        CallByName(myObject, HiddenStringTable.GetHiddenText(782986), CallType.Let, CallByName(myObject, HiddenStringTable.GetHiddenText(782996), CallType.Get) - 10)
                        CallByName(myObject, HiddenStringTable.GetHiddenText(783006), CallType.Method)
                    Loop
                    CallByName(myObject, HiddenStringTable.GetHiddenText(783034), CallType.Let, workAreaHeight - visibleOffset)
                ' Increases the value by 10 per pass until the checked value reaches hiddenTop,
                ' then sets it exactly to hiddenTop; an action matching neither case only applies
                ' the settings made above.
                Case HiddenStringTable.GetHiddenText(783044)
                    Do While CallByName(myObject, HiddenStringTable.GetHiddenText(783092), CallType.Get) < hiddenTop
                        CallByName(myObject, HiddenStringTable.GetHiddenText(783054), CallType.Let, CallByName(myObject, HiddenStringTable.GetHiddenText(783064), CallType.Get) + 10)
                        CallByName(myObject, HiddenStringTable.GetHiddenText(783074), CallType.Method)
                    Loop
                    CallByName(myObject, HiddenStringTable.GetHiddenText(783102), CallType.Let, hiddenTop)
            End Select
        Catch ex As Exception
            MsgBox(HiddenStringTable.GetHiddenText(783112) & ex.Message, MsgBoxStyle.Exclamation, HiddenStringTable.GetHiddenText(783148))
        End Try
    End Sub
#End Region

#Region "设置数字键盘的位置"
    Public Sub ShowNumberKeyboard(vntForm As Object, vntTextBox As Object, Optional yOffset As Integer = 0, Optional xOffset As Integer = 0)
        Dim x As Integer
        Dim y As Integer
        Dim bReadOnly As Boolean
        Try
            ' Read-only or disabled text boxes get no keyboard, so nothing is shown for them.
            bReadOnly = vntTextBox.ReadOnly Or Not vntTextBox.Enabled
            If bReadOnly Then Exit Sub

            '根据控件所在的窗体的位置设置数字键盘的位置
            With CType(vntForm, Form)
                '将文本框的的句柄赋值给数字键盘的文本框的句柄
                Frm_Number_Keyboard.NumberTextBox = vntTextBox
                '计算数字键盘在屏幕上的x坐标
                x = vntTextBox.Left + .Left + xOffset
                '计算数字键盘在屏幕上的Y坐标
                y = vntTextBox.Top + .Top + (.Height - .ClientRectangle.Height) + vntTextBox.Height + yOffset
                '将数字键盘的位置设置为计算的x和y的位置
                Frm_Number_Keyboard.xPos = x
                Frm_Number_Keyboard.yPos = y
                '显示数字键盘
                Frm_Number_Keyboard.Show()
            End With
            Exit Sub
        Catch ex As Exception
            MsgBox(HiddenStringTable.GetHiddenText(783164) & ex.Message, MsgBoxStyle.Exclamation, HiddenStringTable.GetHiddenText(783200))
        End Try

    End Sub
#End Region

#Region "显示科目树"
    ''' <summary>
    ''' Does nothing if the tree is already visible; otherwise binds the parent form, the two target
    ''' text controls and the filter, then blocks in ShowDialog until the tree closes.
    ''' </summary>
    Public Sub ShowSubjectTree(objForm As Object, ByVal vntTextBox As Object, vntMTextBox As Object, Optional strFilterItemType As String = "")
        Try
            With Frm_Subject_Tree
                If .Visible Then Exit Sub
                .InParentForm = objForm
                .IdTextControl = vntTextBox
                .ValueTextControl = vntMTextBox
                .strFilterItemType = strFilterItemType
                '显示科目代码和中文名称选择窗体
                .ShowDialog()
            End With
            Exit Sub
        Catch ex As Exception
            MsgBox(HiddenStringTable.GetHiddenText(783216) & ex.Message, MsgBoxStyle.Exclamation, HiddenStringTable.GetHiddenText(783252))
        End Try
    End Sub
#End Region

End Module

End Namespace
