' Rules of the shared modules that many jobs rest on (SystemRoutines.modPublic_System).
Public Class SharedRulesTests
    <Fact>
    Public Sub BlankMeansNothingDbNullOrEmptyTextButNotSpaces()
        ' Only Nothing, DBNull and zero-length text count as blank; a space and the number 0 do
        ' not.
        Assert.True(SystemRoutines.modPublic_System.gfIsBlank(Nothing))
        Assert.True(SystemRoutines.modPublic_System.gfIsBlank(DBNull.Value))
        Assert.True(SystemRoutines.modPublic_System.gfIsBlank(""))
        Assert.False(SystemRoutines.modPublic_System.gfIsBlank(" "))
        Assert.False(SystemRoutines.modPublic_System.gfIsBlank(0))
    End Sub

    <Fact>
    Public Sub AmountsAreRoundedAndShownWithTwoOrFourDecimals()
        ' Rounded to two places with a thousands separator: 1900.000000001 shows as 1,900.00.
        Assert.Equal("1,900.00", SystemRoutines.modPublic_System.gfStr2Deci("1900.000000001", 2))
        ' Without a place count four decimals are shown, so 123.45678 rounds to 123.4568.
        Assert.Equal("123.4568", SystemRoutines.modPublic_System.gfStr2Deci(123.45678))
        Assert.Equal("abc", SystemRoutines.modPublic_System.gfStr2Deci("abc", 2))
    End Sub
End Class
