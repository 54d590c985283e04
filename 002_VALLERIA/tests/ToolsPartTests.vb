Imports System.Reflection
Imports VALLERIA

' Part "tools": RMB amount in capitals with the number keyboard, income tax (from
' just behind the licence gate), certificate numbers, the speech clock through the media
' stand-in, and the delayed shutdown through WindowsController, whose Windows calls the
' Win32Api stand-in only records. Each test drives the forms' own handlers on a database made
' from the schema (FreshDatabase); message boxes are answered with Yes/OK and recorded.


<Collection("Database")>
Public Class RmbAndNumberKeyboardTests
    Inherits FreshDatabase

    <Fact>
    Public Sub WritesAmountsInCapitalsAndRefusesText()
        Dim frm As New Frm_RMB_Convert_To_Upper()
        Answering(Sub()
                      frm.Show()
                      SetText(frm, "txtAmt", "1234.56")
                      Assert.Equal("壹仟贰佰叁拾肆圆伍角陆分", TextOf(frm, "txtAmtConverted"))
                      SetText(frm, "txtAmt", "100")
                      Assert.Equal("壹佰圆整", TextOf(frm, "txtAmtConverted"))
                      SetText(frm, "txtAmt", "100200.05")
                      Assert.Equal("壹拾万零贰佰圆零伍分", TextOf(frm, "txtAmtConverted"))
                      SetText(frm, "txtAmt", "abc")
                      Assert.Equal("", TextOf(frm, "txtAmtConverted"))
                      Run(frm, "txtAmt_Leave", frm, EventArgs.Empty)
                  End Sub)
        Assert.Contains("请输入数字，且长度不能大于27位！", Messages)
        Assert.Equal("", TextOf(frm, "txtAmt"))
        ' The number keyboard the picture button opens writes into the amount box.
        Answering(Sub()
                      Run(frm, "btnNumber_Click", frm, EventArgs.Empty)
                      Dim pad As Frm_Number_Keyboard = DefaultForm(Of Frm_Number_Keyboard)()
                      Assert.True(pad.Visible)
                      Click(pad, "Cmd_2")
                      Click(pad, "Cmd_0")
                      Click(pad, "CmdPoint")
                      Click(pad, "Cmd_5")
                      pad.Close()
                  End Sub)
        Assert.Equal("20.5", TextOf(frm, "txtAmt"))
        Assert.Equal("贰拾圆伍角", TextOf(frm, "txtAmtConverted"))
        ' A second operator key only replaces the pending one: 5 + + 3 = gives 8.
        Answering(Sub()
                      Run(frm, "btnNumber_Click", frm, EventArgs.Empty)
                      Dim pad As Frm_Number_Keyboard = DefaultForm(Of Frm_Number_Keyboard)()
                      For Each key As String In {"CmdClearZero", "Cmd_5", "cmdAdd", "cmdAdd", "Cmd_3", "cmdDengyu"}
                          Click(pad, key)
                      Next
                      pad.Close()
                  End Sub)
        Assert.Equal("8", TextOf(frm, "txtAmt"))
        frm.Close()
    End Sub
End Class

<Collection("Database")>
Public Class PersonnelTaxTests
    Inherits FreshDatabase

    <Fact>
    Public Sub CalculatesWageTaxAndRefusesAnIncomeBelowTheThreshold()
        ' The menu opens this window only for a registered product; the test starts behind that check.
        Assert.False(SharedState.GlobalDefinitions.ProductRegInfo.Product_Is_Registration())
        Dim frm As New Frm_Personnel_Tax_Caculate()
        Answering(Sub()
                      frm.Show()
                      Dim item As ComboBox = Ctl(frm, "txtPersonTaxType")
                      Assert.Contains("工资、薪金所得|01", item.Items.Cast(Of Object)().Select(Function(o) CStr(o)))
                      item.Text = "工资、薪金所得|01"
                      SetText(frm, "txtIncomeAmt", "8000")
                      Click(frm, "CmdConfirm")
                      Assert.Equal("4,500.0000", TextOf(frm, "txtRatepayingAmt"))
                      Assert.Equal("10.0000%", TextOf(frm, "txtAdaptiveTaxRate"))
                      Assert.Equal("105.0000", TextOf(frm, "txtFastCalcAmt"))
                      Assert.Equal("345.0000", TextOf(frm, "txtTaxAmt"))
                      Assert.Equal("7,655.0000", TextOf(frm, "txtIncomeAfterTax"))
                      SetText(frm, "txtIncomeAmt", "20000")
                      SetText(frm, "txtInsuranceAmt", "2000")
                      Click(frm, "CmdConfirm")
                      Assert.Equal("2,620.0000", TextOf(frm, "txtTaxAmt"))
                      Assert.Equal("15,380.0000", TextOf(frm, "txtIncomeAfterTax"))
                      ' The user clicks into 五险一金 and changes it: the recalculation clears the net
                      ' box, which puts the focus back on the income box while its query is open.
                      ' Only boxes from here on count.
                      Dim shown As Integer = Messages.Count
                      CType(Ctl(frm, "txtInsuranceAmt"), Control).Focus()
                      SetText(frm, "txtInsuranceAmt", "1000")
                      Assert.Empty(Messages.Skip(shown))
                      Assert.Equal("25.0000%", TextOf(frm, "txtAdaptiveTaxRate"))
                      Assert.Equal(Drawing.ColorTranslator.FromWin32(9639167), CType(Ctl(frm, "txtIncomeAmt"), Control).BackColor)
                      SetText(frm, "txtInsuranceAmt", "0")
                      SetText(frm, "txtIncomeAmt", "3000")
                      Click(frm, "CmdConfirm")
                  End Sub)
        Assert.Contains("超過應給付之資遣費總額,請重新輸入", Messages)
        Assert.Equal("", TextOf(frm, "txtIncomeAmt"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub ListsTheStaffUnderTheirHeadings()
        Execute("insert into doctor (ID, Caption, IDCard, Dej, name, available) values (1, '财务部', '', 0, '财务部', 1)")
        Execute("insert into doctor (ID, Caption, IDCard, Dej, name, available) values (2, '张三', '110105194912310021', 1, 'zs', 1)")
        Dim frm As New Frm_Personnel_Tax_Caculate()
        Answering(Sub() frm.Show())
        Assert.Empty(Messages)
        Dim staff As DataGridView = Grid(frm, "DataView")
        Assert.Equal("110105194912310021", CStr(staff.Rows(1).Cells(3).Value))
        Assert.Equal("财务部", CStr(staff.Rows(1).Cells(5).Value))
        frm.Close()
    End Sub
End Class

<Collection("Database")>
Public Class CertificateNoTests
    Inherits FreshDatabase

    <Fact>
    Public Sub ReadsRegionBirthSexAndRefusesAWrongCheckDigit()
        ' No region rows ship (HKSDB.sql): the two regions the cards name.
        Execute("insert into M_Sys_Area (Area_Code, Area_Name) values (110105, '北京市朝阳区')")
        Execute("insert into M_Sys_Area (Area_Code, Area_Name) values (440106, '广东省广州市天河区')")
        Dim frm As New Frm_CertificateNo_Query()
        Answering(Sub()
                      frm.Show()
                      SetText(frm, "strCertificateNo", "11010519491231002X")
                      Click(frm, "CmdQuery")
                      Assert.Equal("北京市朝阳区", TextOf(frm, "strAddress"))
                      Assert.Equal("女", TextOf(frm, "strGender"))
                      Assert.Equal("查询结果：", TextOf(frm, "LblResult"))
                      SetText(frm, "strCertificateNo", "440106198001010019")
                      Click(frm, "CmdQuery")
                      Assert.Equal("广东省广州市天河区", TextOf(frm, "strAddress"))
                      Assert.Equal("男", TextOf(frm, "strGender"))
                      ' The check character X may be typed in lower case.
                      SetText(frm, "strCertificateNo", "11010519491231002x")
                      Click(frm, "CmdQuery")
                      Assert.DoesNotContain("身份证号码校验错误，请检查！", Messages)
                      Assert.Equal("北京市朝阳区", TextOf(frm, "strAddress"))
                      SetText(frm, "strCertificateNo", "110105194912310021")
                      Click(frm, "CmdQuery")
                  End Sub)
        Assert.Contains("身份证号码校验错误，请检查！", Messages)
        Assert.Equal("", TextOf(frm, "strAddress"))
        Assert.Equal("", TextOf(frm, "LblResult"))
        frm.Close()
    End Sub
End Class

<Collection("Database")>
Public Class SpeechClockTests
    Inherits FreshDatabase

    <Fact>
    Public Sub SpeaksTheTimeClipByClipAndCloses()
        ' The clips ship in <program folder>\Sound\ (blank: the media stand-in plays nothing); the
        ' clock looks there, as the program does at AppPath & "\Sound\" (under the test host
        ' AppPath is the host's folder).
        Dim folder As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Sound") & IO.Path.DirectorySeparatorChar
        Dim oldFolder As String = SharedState.RuntimeState.SoundFolderPath
        SharedState.RuntimeState.SoundFolderPath = folder
        Try
            ' The clock's default instance, as the menu, the tray and the hotkey open it.
            Dim frm As Frm_Speech_Clock_OnTime = DefaultForm(Of Frm_Speech_Clock_OnTime)()
            Dim player As AxWMPLib.AxWindowsMediaPlayer = Ctl(frm, "BackgroundSound")
            ' The clips in the order the clock sets them on the player.
            Dim played As New List(Of String)
            AddHandler player.PlayStateChange, Sub(s, e)
                                                   If e.newState = WMPLib.WMPPlayState.wmppsPlaying AndAlso (played.Count = 0 OrElse played.Last() <> player.URL) Then played.Add(player.URL)
                                               End Sub
            frm.MyCurrTime = #10:05:00 AM#
            Answering(Sub()
                          Try
                              frm.Show()
                          Catch ex As ObjectDisposedException When frm.IsDisposed
                              ' Mono throws from Show for a form that closed itself while loading.
                          End Try
                          Assert.True(WaitFor(Function() frm.IsDisposed, 15))
                      End Sub)
            Assert.Empty(Messages)
            Assert.Equal({"现在是.wav", "notify.wav", "上午.wav", "Number\10.wav", "点.wav", "零.wav", "Number\5.wav", "分.wav"}, played.Select(Function(u) u.Substring(folder.Length)).ToArray())
            Assert.All(played, Sub(u) Assert.True(IO.File.Exists(u), u))
        Finally
            SharedState.RuntimeState.SoundFolderPath = oldFolder
        End Try
    End Sub
End Class

<Collection("Database")>
Public Class DelayedShutdownTests
    Inherits FreshDatabase

    <Fact>
    Public Sub SavesTheSettingsRunsTheChosenCommandAndCancels()
        Dim setting As New Frm_YanShiShutdown()
        Answering(Sub()
                      setting.Show()
                      Dim kind As ComboBox = Ctl(setting, "txtShutdownType")
                      Assert.Equal(10, kind.Items.Count)
                      kind.SelectedItem = "关机"
                      CType(Ctl(setting, "nudAfterMinute"), NumericUpDown).Value = 5
                      CType(Ctl(setting, "nudAheadSecond"), NumericUpDown).Value = 1
                      Click(setting, "btnConfirm")
                  End Sub)
        Assert.True(setting.IsDisposed)
        Assert.Equal("5", Scalar("select Set_Value from YanShi where AfterMinute = ''"))
        Assert.Equal("关机", Scalar("select Set_Value from YanShi where ShutDownType = ''"))
        ' The stored settings come back when the window opens again.
        Dim again As New Frm_YanShiShutdown()
        Answering(Sub() again.Show())
        Assert.Equal(5D, CType(Ctl(again, "nudAfterMinute"), NumericUpDown).Value)
        Assert.Equal("关机", TextOf(again, "txtShutdownType"))
        again.Close()

        ' The main window's timer shows the tip once the minutes have passed; it counts down and
        ' then asks WindowsController to shut down (the stand-in records the request).
        Dim tip As Frm_YanShiShutdownTip = DefaultForm(Of Frm_YanShiShutdownTip)()
        Assert.Equal(5, tip.ShutAfterMinute)
        Assert.Equal(1, tip.ShutAheadSecond)
        Win32Api.Requests.Asked.Clear()
        Answering(Sub()
                      tip.Show()
                      Assert.True(WaitFor(Function() tip.IsDisposed, 10))
                  End Sub)
        Assert.Contains(Win32Api.Requests.Asked, Function(a) a.StartsWith("ExitWindowsEx(9"))

        ' Cancelling the tip before the count ends asks for nothing and clears the plan.
        Dim tip2 As Frm_YanShiShutdownTip = DefaultForm(Of Frm_YanShiShutdownTip)()
        tip2.currSetShutdownTime = Now
        tip2.ShutAfterMinute = 5
        tip2.ShutAheadSecond = 30
        tip2.strShutdownType = "重启"
        Win32Api.Requests.Asked.Clear()
        Answering(Sub()
                      tip2.Show()
                      Click(tip2, "btnClose")
                  End Sub)
        Assert.Empty(Win32Api.Requests.Asked)
        ' The main window's timer shows the tip only for a positive delay and a chosen command.
        Assert.Equal(0, tip2.ShutAfterMinute)
        Assert.Equal(-1, tip2.ShutAheadSecond)
        Assert.Equal("", tip2.strShutdownType)
    End Sub
End Class
