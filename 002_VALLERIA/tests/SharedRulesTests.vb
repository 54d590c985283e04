' Rules of the shared modules that many jobs rest on (afPP5F3PPY0qOlwCnf.modPublic_System).
Public Class SharedRulesTests
    <Fact>
    Public Sub BlankMeansNothingDbNullOrEmptyTextButNotSpaces()
        Assert.True(afPP5F3PPY0qOlwCnf.modPublic_System.gfIsBlank(Nothing))
        Assert.True(afPP5F3PPY0qOlwCnf.modPublic_System.gfIsBlank(DBNull.Value))
        Assert.True(afPP5F3PPY0qOlwCnf.modPublic_System.gfIsBlank(""))
        Assert.False(afPP5F3PPY0qOlwCnf.modPublic_System.gfIsBlank(" "))
        Assert.False(afPP5F3PPY0qOlwCnf.modPublic_System.gfIsBlank(0))
    End Sub

    <Fact>
    Public Sub AmountsAreRoundedAndShownWithTwoOrFourDecimals()
        Assert.Equal("1,900.00", afPP5F3PPY0qOlwCnf.modPublic_System.gfStr2Deci("1900.000000001", 2))
        Assert.Equal("123.4568", afPP5F3PPY0qOlwCnf.modPublic_System.gfStr2Deci(123.45678))
        Assert.Equal("abc", afPP5F3PPY0qOlwCnf.modPublic_System.gfStr2Deci("abc", 2))
    End Sub
End Class
