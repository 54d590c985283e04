Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Reflection
Imports VALLERIA

' Part "diary, notes, affair reminders and the tray date tip": one test per job, through the forms'
' own handlers and routines on a database made from the schema (FreshDatabase). Message boxes are
' answered with Yes/OK and their texts recorded (Answering). Jobs behind the licence gate start just
' behind it, in the routine the gated handler calls.


<Collection("Database")>
Public Class AffairsRemindTests
    Inherits FreshDatabase

    ''' <summary>
    ''' Fills the name, frequency and description boxes, then presses save-and-continue so the add
    ''' form stays open for the next reminder; the description is always the name plus "说明", which
    ''' is why the stored value checked below ends with it.
    ''' </summary>
    Private Sub AddReminder(ByVal frm As Frm_Affairs_Remind_Add, ByVal name As String, ByVal freq As String)
        CType(Ctl(frm, "txtAffairsName"), TextBox).Text = name
        CType(Ctl(frm, "txtOccurFreq"), ComboBox).Text = freq
        CType(Ctl(frm, "txtAffairsDiscription"), TextBox).Text = name & "说明"
        Click(frm, "CmdSaveContinue")
    End Sub

    <Fact>
    Public Sub AddsListsAndDeletesRemindersAndRefusesAnEmptyName()
        Dim add As New Frm_Affairs_Remind_Add()
        Answering(Sub()
                      add.Show()
                      AddReminder(add, "交电费", "每月")
                      AddReminder(add, "体检", "每年")
                      AddReminder(add, "", "每周")
                  End Sub)
        add.Close()
        ' Reminder rows are picked out by the Field_Name prefix up to the 《 mark; a count of 2
        ' after three attempts shows that the empty-named reminder wrote nothing.
        Assert.Equal(2, CInt(Scalar("select count(*) from M_Sys_Info where Field_Name like 'MyAffairsRemindFlag《%'")))
        ' The key joins the prefix, the name, a start date and an end date with underscores; with
        ' no dates typed the test expects today and one year on, so a save on 2024-03-05 gives a
        ' key ending "_20240305_20250305".
        Dim key As String = "MyAffairsRemindFlag《交电费_" & Format(Today, "yyyyMMdd") & "_" & Format(Today.AddYears(1), "yyyyMMdd")
        ' The stored value joins four parts with @; only the frequency and the description come
        ' from what AddReminder typed.
        Assert.Equal("每月@1月@0@交电费说明", Scalar("select Filed_Value from M_Sys_Info where Field_Name = '" & key & "'"))
        Assert.Contains("事务名称不能为空！", Messages)

        Dim mgr As New Frm_Affairs_Remind_Mgr()
        ' Cleared so the later message checks see only what the manager and its deletion show.
        Messages.Clear()
        Answering(Sub() mgr.Show())
        Dim grid As DataGridView = CType(Ctl(mgr, "DataView"), DataGridView)
        ' In this grid column 1 is the name, 2 the start, 3 the end and 4 the frequency, and rows
        ' come back in save order.
        Assert.Equal(2, grid.RowCount)
        Assert.Equal({"交电费", "体检"}, {CStr(grid.Rows(0).Cells(1).Value), CStr(grid.Rows(1).Cells(1).Value)})
        Assert.Equal("每月", grid.Rows(0).Cells(4).Value)
        ' FormattedValue is compared, so the grid's display format yyyy-MM-dd is checked here, not
        ' the yyyyMMdd used in the key.
        Assert.Equal({Format(Today, "yyyy-MM-dd"), Format(Today.AddYears(1), "yyyy-MM-dd")}, {CStr(grid.Rows(0).Cells(2).FormattedValue), CStr(grid.Rows(0).Cells(3).FormattedValue)})

        ' Deleting sits behind the licence gate (CmdDelete_Click): the routine it calls.
        grid.Rows(1).Selected = True
        ' DeleteRecord acts on the selected row (row 1, 体检); the grid dropping to one row shows
        ' that it reloads after deleting, and the message opens with the deleted name in 【】.
        Answering(Sub() mgr.DeleteRecord())
        Assert.Equal(1, grid.RowCount)
        Assert.Equal("交电费", grid.Rows(0).Cells(1).Value)
        Assert.Contains(Messages, Function(m) m.StartsWith("摘要为【体检】"))
        mgr.Close()
        ' The default warning form is closed here so it does not stay open into the next test of
        ' the Database collection.
        DefaultForm(Of Frm_Affairs_Remind_Warning)().Close()
    End Sub

    <Fact>
    Public Sub AReminderFallingDueTodayOpensTheWarningWindow()
        ' A weekly reminder saved today is due today, so after saving and closing the add form the
        ' default warning form must be visible and list it.
        Dim add As New Frm_Affairs_Remind_Add()
        Answering(Sub()
                      add.Show()
                      AddReminder(add, "还信用卡", "每周")
                      add.Close()
                  End Sub)
        Dim warning As Frm_Affairs_Remind_Warning = DefaultForm(Of Frm_Affairs_Remind_Warning)()
        Assert.True(warning.Visible)
        Dim grid As DataGridView = CType(Ctl(warning, "DataView"), DataGridView)
        ' The warning grid keeps the name in column 0 and the frequency in column 3, a different
        ' layout from the manager grid.
        Assert.Equal("还信用卡", grid.Rows(0).Cells(0).Value)
        Assert.Equal("每周", grid.Rows(0).Cells(3).Value)
        warning.Close()
    End Sub

    <Fact>
    Public Sub TheReminderSoundPlaysThroughThePlayer()
        Dim sound As String = IO.Path.Combine(DbFolder, "remind.wav")
        ' The file is a single zero byte; only the player's URL and play state are checked, not
        ' the audio itself.
        IO.File.WriteAllBytes(sound, New Byte() {0})
        Dim add As New Frm_Affairs_Remind_Add()
        Answering(Sub()
                      add.Show()
                      CType(Ctl(add, "txtBgSoundPath"), TextBox).Text = sound
                      Click(add, "CmdListen")
                  End Sub)
        Dim player As AxWMPLib.AxWindowsMediaPlayer = CType(Ctl(add, "BackgroundSound"), AxWMPLib.AxWindowsMediaPlayer)
        Assert.Equal(sound, player.URL)
        Assert.Equal(WMPLib.WMPPlayState.wmppsPlaying, player.playState)
        ' Listening loads the path into the player, starts it and turns the button into a stop
        ' button; closing the form must then stop the same player object.
        Assert.Equal("停止", CType(Ctl(add, "CmdListen"), Button).Text)
        add.Close()
        Assert.Equal(WMPLib.WMPPlayState.wmppsStopped, player.playState)
    End Sub
End Class

<Collection("Database")>
Public Class CalendarDiaryTests
    Inherits FreshDatabase

    Private Function OpenDiary(ByVal day As String) As Frm_DiaryInfo
        ' Each call reuses the one default diary form, and the date is set before Show so the form
        ' opens on that day.
        Dim frm As Frm_DiaryInfo = DefaultForm(Of Frm_DiaryInfo)()
        frm.MyDiaryDate = day
        Answering(Sub() frm.Show())
        Return frm
    End Function

    ''' <summary>
    ''' Typing and saving happen in one Answering block so any box raised by the save is answered.
    ''' </summary>
    Private Sub SaveDiary(ByVal day As String, ByVal text As String)
        Dim frm As Frm_DiaryInfo = OpenDiary(day)
        Answering(Sub()
                      CType(Ctl(frm, "txtDiaryInfo"), RichTextBox).Text = text
                      Click(frm, "CmdSave")
                  End Sub)
    End Sub

    <Fact>
    Public Sub WritesReadsAndDeletesTheDiaryOfADay()
        Dim calendar As Frm_Calendar_Diary = DefaultForm(Of Frm_Calendar_Diary)()
        ' Year and month are set first so the calendar grid shows March 2024, where the two
        ' diaries should appear.
        calendar.nudSelectYear.Value = 2024
        calendar.nudSelectMonth.Value = 3
        SaveDiary("2024-3-5", "去公园")
        SaveDiary("2024-3-20", "看牙医")
        ' Passed as "2024-3-5", the date is stored zero-padded as yyyyMMdd.
        Assert.Equal("去公园", Scalar("select Diary_Info from User_Diary where Diary_Date = '20240305'"))

        ' 2024-03-01 is a Friday (row 0, column 5): the 5th sits in row 1, column 2 (Tuesday).
        Dim grid As DataGridView = CType(Ctl(calendar, "DataView"), DataGridView)
        ' Each cell holds the day number, a line break and the diary text; with the 1st at column
        ' 5, day d sits at offset 5 + d - 1, so the 20th is offset 24: row 24 \ 7 = 3, column 24
        ' Mod 7 = 3.
        Assert.Equal("5" & vbCrLf & "去公园", grid.Rows(1).Cells(2).Value)
        Assert.Equal("20" & vbCrLf & "看牙医", grid.Rows(3).Cells(3).Value)
        ' Row 0, column 0 lies before the 1st of the month and holds an empty string, not Nothing.
        Assert.Equal("", grid.Rows(0).Cells(0).Value)

        ' The diary window opens without an error box on this day's diary; its date line names the solar term.
        Messages.Clear()
        Dim read As Frm_DiaryInfo = OpenDiary("2024-3-20")
        Assert.Empty(Messages)
        Assert.Equal("看牙医", CType(Ctl(read, "txtDiaryInfo"), RichTextBox).Text)
        Assert.EndsWith(" 春分", CType(Ctl(read, "lbTime"), Label).Text)

        ' Deleting sits behind the licence gate (CmdDelete_Click): the routine it calls.
        Answering(Sub() read.DeleteRecord())
        ' No row is left, and the calendar cell falls back to the bare day number, so deleting
        ' also refreshes the calendar.
        Assert.Null(Scalar("select Diary_Info from User_Diary where Diary_Date = '20240320'"))
        Assert.Equal("20", grid.Rows(3).Cells(3).Value)

        ' 6 March has no diary; saving with an empty box must give the empty-text message instead
        ' of writing a row.
        Dim empty As Frm_DiaryInfo = OpenDiary("2024-3-6")
        Messages.Clear()
        Answering(Sub() Click(empty, "CmdSave"))
        Assert.Contains("记事信息不能为空，请输入记事信息！", Messages)
        empty.Close()
        calendar.Close()
    End Sub

    <Fact>
    Public Sub TheExportRefusesAStartYearAfterTheEndYear()
        Dim frm As New Frm_DiaryDataOut()
        Answering(Sub()
                      frm.Show()
                      CType(Ctl(frm, "nudEYear"), NumericUpDown).Value = 2020
                      CType(Ctl(frm, "nudSYear"), NumericUpDown).Value = 2024
                      Click(frm, "CmdOut")
                  End Sub)
        ' After the refusal the start year is expected to equal the end year, 2020.
        Assert.Contains("年度が大きくなっております。", Messages)
        Assert.Equal(2020D, CType(Ctl(frm, "nudSYear"), NumericUpDown).Value)
        frm.Close()
    End Sub
End Class

<Collection("Database")>
Public Class NoteBookTests
    Inherits FreshDatabase

    ' Saving a new note sits behind the licence gate (btnNew_Click, Btn_note_add_Click): the routine
    ' they hand the note to.
    Private Sub SaveNote(ByVal frm As Frm_NoteAffairInfo, ByVal day As Date, ByVal text As String)
        Dim rtb As RichTextBox = CType(Ctl(frm, "txtNoteInfo"), RichTextBox)
        rtb.Text = text
        ' inserDataToDb is called by reflection with the date, an empty string, the plain text,
        ' the RTF, the back colour and False; the text is read back from the box, so what is saved
        ' is what the RichTextBox kept.
        Answering(Sub() Run(frm, "inserDataToDb", day, "", rtb.Text, rtb.Rtf, rtb.BackColor, False))
    End Sub

    <Fact>
    Public Sub SavesAndDeletesTheNotesOfTwoDaysAndRefusesAnEmptyNote()
        ' Set before saving because the Creator column is expected to hold the login name.
        SharedState.GlobalDefinitions.LoginName = "admin"
        Dim frm As New Frm_NoteAffairInfo()
        Answering(Sub() frm.Show())
        SaveNote(frm, #3/5/2024#, "买菜")
        SaveNote(frm, #3/6/2024#, "交房租")
        Assert.Equal(2, CInt(Scalar("select count(*) from M_NoteAffair")))
        ' naDate is matched as yyyy-MM-dd text.
        Assert.Equal("交房租", Scalar("select naTxtContent from M_NoteAffair where naDate = '2024-03-06'"))
        Assert.Equal("admin", Scalar("select Creator from M_NoteAffair where naDate = '2024-03-06'"))

        Messages.Clear()
        ' A note of only spaces counts as empty: the count staying at 2 shows nothing was written.
        SaveNote(frm, #3/7/2024#, "  ")
        Assert.Equal(2, CInt(Scalar("select count(*) from M_NoteAffair")))

        ' Delete acts on the day shown in DateTimePicker1, so choosing 5 March removes only that
        ' note.
        CType(Ctl(frm, "DateTimePicker1"), DateTimePicker).Value = #3/5/2024#
        Answering(Sub() Click(frm, "CmdDelete"))
        Assert.Equal(1, CInt(Scalar("select count(*) from M_NoteAffair")))
        Assert.Contains(Messages, Function(m) m.EndsWith("'已删除"))
        ' Clicking a day's node that is not the selected one shows that day.
        Dim tree As TreeView = CType(Ctl(frm, "TreeView1"), TreeView)
        Dim dayNode As TreeNode = tree.Nodes.Add("2024-03-06", "2024-03-06")
        ' Clearing SelectedNode makes the clicked node differ from the selected one, the case the
        ' handler acts on.
        tree.SelectedNode = Nothing
        Answering(Sub() Run(frm, "TV_List1_NodeMouseClick", tree, New TreeNodeMouseClickEventArgs(dayNode, MouseButtons.Left, 1, 0, 0)))
        ' The picker moving to 6 March shows the node's date reached it.
        Assert.Equal(#3/6/2024#, CType(Ctl(frm, "DateTimePicker1"), DateTimePicker).Value.Date)
        frm.Close()
    End Sub

    <Fact>
    Public Sub FindsAndReplacesTextThroughTheFindWindow()
        ' Both forms are default instances, so the test and the forms' own code reach the same
        ' objects.
        Dim frm As Frm_NoteAffairInfo = DefaultForm(Of Frm_NoteAffairInfo)()
        Answering(Sub() frm.Show())
        Dim rtb As RichTextBox = CType(Ctl(frm, "txtNoteInfo"), RichTextBox)
        rtb.Text = "早上买菜，晚上买书"
        Dim find As Frm_NoteAffairFind = DefaultForm(Of Frm_NoteAffairFind)()
        Dim notFound As Label = CType(Ctl(find, "lblMsg"), Label)
        Answering(Sub()
                      Run(frm, "btnFind_Click_13", frm, EventArgs.Empty)
                      CType(Ctl(find, "txtFind"), TextBox).Text = "买"
                      Click(find, "cmdFind")
                  End Sub)
        Assert.False(notFound.Visible)
        ' Replacing all relies on the editor selecting what it finds (else textAllReplace loops).
        CType(rtb, rtbPrint.rtbPrintCtrl.rtbPrintCtrl).Find("买", 0, RichTextBoxFinds.MatchCase)
        Assert.Equal("买", rtb.SelectedText)
        Answering(Sub()
                      find.displayReplaceInterface()
                      CType(Ctl(find, "txtReplace"), TextBox).Text = "卖"
                      Click(find, "CmdAllReplace")
                  End Sub)
        ' Both occurrences are replaced, so the next search fails and shows "记录未找到" in lblMsg
        ' rather than in a message box.
        Assert.Equal("早上卖菜，晚上卖书", rtb.Text)
        Answering(Sub()
                      CType(Ctl(find, "txtFind"), TextBox).Text = "买"
                      Click(find, "cmdFind")
                  End Sub)
        Assert.True(notFound.Visible)
        Assert.Equal("记录未找到", notFound.Text)
        Answering(Sub()
                      ' An empty search term gives a message box instead of the label.
                      CType(Ctl(find, "txtFind"), TextBox).Text = ""
                      Click(find, "cmdFind")
                  End Sub)
        Assert.Contains("请输入查找内容", Messages)
        find.Close()
        frm.Close()
    End Sub

    <Fact>
    Public Sub PrintsTheNotePageByPage()
        Dim frm As New Frm_NoteAffairInfo()
        Answering(Sub() frm.Show())
        Dim rtb As RichTextBox = CType(Ctl(frm, "txtNoteInfo"), RichTextBox)
        ' Two hundred lines such as "第1行", meant to need more than one page, as the pages
        ' assertion requires.
        rtb.Text = String.Join(vbCrLf, Enumerable.Range(1, 200).Select(Function(i) "第" & i & "行"))
        Dim doc As PrintDocument = CType(Ctl(frm, "PrintDocument1"), PrintDocument)
        Dim pages As Integer = 0
        Using page As New Bitmap(850, 1100), g As Graphics = Graphics.FromImage(page)
            Dim more As Boolean = True
            ' BeginPrint is run once before the first page, as a real print job would, so
            ' PrintPage starts from the text's beginning.
            Run(frm, "printDocNote_BeginPrint", doc, New PrintEventArgs())
            While more
                ' A fresh PrintPageEventArgs per page because HasMorePages is read from it; every
                ' page draws on the same bitmap with a 650×900 area inside 850×1100.
                Dim e As New PrintPageEventArgs(g, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), New PageSettings())
                Run(frm, "PrintDocument1_PrintPage", doc, e)
                pages += 1
                more = e.HasMorePages
            End While
        End Using
        Assert.True(pages > 1)
        ' m_iPrintStart is where the next page would start; after the last page it must equal
        ' TextLength, so every character went onto a page.
        Assert.Equal(rtb.TextLength, CInt(Ctl(frm, "m_iPrintStart")))
        frm.Close()
    End Sub
End Class

''' <summary>
''' No database is needed: the test sets times on the default main form and reads the tip's labels.
''' </summary>
Public Class NotifyDateTipTests
    <Fact>
    Public Sub ShowsTodayAndHowLongTheComputerAndProgramHaveRun()
        ' Program start five minutes ago and computer start two hours ago give the "5分钟" and
        ' "2小时0分钟" labels checked below.
        DefaultForm(Of Frm_Main)().currAppRunTimeOnStart = Now.AddMinutes(-5)
        DefaultForm(Of Frm_Main)().computerStartTime = Now.AddHours(-2)
        Dim tip As New Frm_Notify_Date_Tip()
        tip.Show()
        Assert.Equal("您已连续工作：0天", CType(Ctl(tip, "lblDateTip"), Label).Text)
        Assert.Contains(Format(Now, "yyyy年M月d日"), CType(Ctl(tip, "lblDateTip2"), Label).Text)
        ' The expected ending comes from GetShiChen for the current hour, so the test keeps no
        ' table of hour names of its own.
        Assert.EndsWith(GetShiChen(Hour(Now)), CType(Ctl(tip, "lblDateTip2"), Label).Text)
        Assert.StartsWith("软件已运行：5分钟", CType(Ctl(tip, "lblDateTip14"), Label).Text)
        Assert.StartsWith("开机时间：", CType(Ctl(tip, "lblDateTip12"), Label).Text)
        Assert.StartsWith("开机已运行：2小时0分钟", CType(Ctl(tip, "lblDateTip11"), Label).Text)
        tip.Close()
    End Sub
End Class
