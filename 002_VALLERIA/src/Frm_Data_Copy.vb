''' <summary>
''' A dialog that copies records from one past date. The user picks yesterday, the day before
''' yesterday, or a custom date. On confirmation it passes that date to the late-bound TableObject,
''' asks the form stored in MyParentForm to reload through GetDataFromDb, and closes. The caller
''' must set both properties before the Copy button is used. Opening and closing are each written to
''' the system log.
''' </summary>
Public Class Frm_Data_Copy

#Region "本窗体所用的变量"
    Private pdb2 As Object
    Public Property MyParentForm() As Object
        Get
            Return pdb2
        End Get
        Set(ByVal oVal As Object)
            pdb2 = oVal
        End Set
    End Property
    Public TableObject
    ''' <summary>
    ''' Shared log recorder: Load writes an "open" entry and FormClosed writes a "close" entry, each
    ''' tagged with this form's module name.
    ''' </summary>
    Private dbhelp As clsSystemLogRecord = SystemLogRecord

#End Region

#Region "窗体事件区"
    Private Sub Form_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        dbhelp.Insert(dbhelp.Get_module_name(Me.Name), "关闭")
        Unload_Private_Settings(Me)
    End Sub
#End Region

#Region "按钮事件区"
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub CmdCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCopy.Click
        Dim datecopy
        Dim datecustom
        Dim day_diff
        Dim copy_type
        Dim objParent

        datecopy = ""
        datecustom = ""
        If rbYesterday.Checked Then
            copy_type = 1
        ElseIf rbTheDayBeforeYesterday.Checked Then
            copy_type = 2
        Else
            copy_type = 3
            datecustom = dtpDateCopy.Value
            ' Strips the time of day, so the custom date sits at midnight like the Today-based
            ' dates of the other two choices.
            datecustom = DateSerial(Year(datecustom), Month(datecustom), DateAndTime.Day(datecustom))
            day_diff = DateDiff(DateInterval.Day, datecustom, Today)
            ' Only dates strictly before today pass: today gives 0 and a future date gives a
            ' negative difference, and both are rejected.
            If day_diff * 1 <= 0 Then
                MsgBox("复制日期不是今天之前的没有效的日期。", MsgBoxStyle.Exclamation, "有效出错了")
                Exit Sub
            End If
        End If

        Select Case copy_type
            Case 1
                datecopy = DateAdd(DateInterval.Day, -1, Today)
            Case 2
                datecopy = DateAdd(DateInterval.Day, -2, Today)
            Case 3
                datecopy = datecustom
        End Select

        If MsgBox("确定要复制所选日期的记录吗？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "复制确认") = MsgBoxResult.No Then
            Exit Sub
        End If
        If Not IsDate(datecopy) Then
            Exit Sub
        End If

        ' Late-bound call, resolved at run time. The parent then reloads its data so the copied
        ' rows appear there.
        TableObject.Copy_Data_From_Date(datecopy)
        objParent = pdb2
        objParent.GetDataFromDb()
        objParent = Nothing
        Me.Close()

    End Sub
#End Region

#Region "菜单按钮区"
    Private Sub MenuCheckC()
        Dim bIsChecked As Boolean
        ' The custom date picker and its label show only when neither fixed choice is checked.
        bIsChecked = rbYesterday.Checked Or rbTheDayBeforeYesterday.Checked
        If bIsChecked Then
            dtpDateCopy.Visible = False
            LabelCopy.Visible = False
        Else
            dtpDateCopy.Visible = True
            LabelCopy.Visible = True
        End If
    End Sub
#End Region

#Region "互不相关的函数闭包"
    ''' <summary>
    ''' All three radio buttons route here because checking one unchecks another, and either change
    ''' must refresh the picker's visibility.
    ''' </summary>
    Private Sub rbCustomize_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCustomize.CheckedChanged
        MenuCheckC()
    End Sub

    Private Sub rbTheDayBeforeYesterday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTheDayBeforeYesterday.CheckedChanged
        MenuCheckC()
    End Sub

    Private Sub rbYesterday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbYesterday.CheckedChanged
        MenuCheckC()
    End Sub

    ''' <summary>
    ''' FormClosing runs before FormClosed, so the table object is released before the controls are
    ''' disposed.
    ''' </summary>
    Private Sub Reset_TableObject(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        TableObject = Nothing
    End Sub
#End Region

    Private Sub Frm_Data_Copy_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        dbhelp.Insert(dbhelp.Get_module_name(Me.Name), "打开")
        ' MenuCheckC is also called directly because CheckedChanged does not fire if the button
        ' was already checked.
        rbYesterday.Checked = True
        MenuCheckC()
    End Sub

    Private Sub Unload_Private_Settings(ByVal frm As Form)
        Dispose_Form_Controls(frm)
    End Sub
End Class
