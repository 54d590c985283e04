' The shared modules' own routines: the hour period and star sign of Public_Main, a routine of
' Modules.CommonFunctions, the amount in capital figures and the identity card check character.
Public Class SharedModuleTests
    <Fact>
    Public Sub GetShiChenGivesTheTwoHourPeriodOfAnHour()
        Assert.Equal("子时", VALLERIA.Public_Main.GetShiChen(0))
        Assert.Equal("丑时", VALLERIA.Public_Main.GetShiChen(2))
        Assert.Equal("午时", VALLERIA.Public_Main.GetShiChen(12))
        Assert.Equal("亥时", VALLERIA.Public_Main.GetShiChen(22))
        Assert.Equal("子时", VALLERIA.Public_Main.GetShiChen(23))
        Assert.Equal("", VALLERIA.Public_Main.GetShiChen("x"))
    End Sub

    <Fact>
    Public Sub GetZodiacGivesTheStarSignOfADate()
        Assert.Equal("摩羯座", VALLERIA.Public_Main.GetZodiac("2024-01-05"))
        Assert.Equal("白羊座", VALLERIA.Public_Main.GetZodiac("2024-03-25"))
        Assert.Equal("狮子座", VALLERIA.Public_Main.GetZodiac("2023-08-01"))
        Assert.Equal("射手座", VALLERIA.Public_Main.GetZodiac("2024-12-21"))
        Assert.Equal("摩羯座", VALLERIA.Public_Main.GetZodiac("2024-12-22"))
        Assert.Equal("", VALLERIA.Public_Main.GetZodiac("not a date"))
    End Sub

    <Fact>
    Public Sub RollOutFormHidesTheFormJustBelowTheScreen()
        Using frm As New Form
            frm.Show()
            Modules.CommonFunctions.RollOutForm(frm, 50)
            Assert.False(frm.Visible)
            Assert.Equal(New Drawing.Point(50, Screen.PrimaryScreen.Bounds.Height + 1), frm.Location)
        End Using
    End Sub

    <Fact>
    Public Sub AmountsAreWrittenInCapitalFigures()
        Assert.Equal("壹仟贰佰叁拾肆圆伍角陆分", afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.eEZrVplCEat(1234.56))
        Assert.Equal("壹佰圆整", afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.eEZrVplCEat(100))
        Assert.Equal("负伍圆伍角", afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.eEZrVplCEat(-5.5))
        Assert.Equal("零圆整", afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.eEZrVplCEat(0))
        Assert.Equal("", afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.eEZrVplCEat("abc"))
    End Sub

    <Fact>
    Public Sub IdentityCardCheckCharacterFollowsTheWeightedSum()
        Assert.Equal("X", afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.GetIdCardCheckCode("11010519491231002X"))
        Assert.Equal("X", afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.GetIdCardCheckCode("110105491231002"))
        Assert.Equal("", afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.GetIdCardCheckCode(""))
    End Sub
End Class
