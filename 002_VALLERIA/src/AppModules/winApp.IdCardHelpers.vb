Imports VALLERIA
Namespace Global.AppModules
Partial Module winApp
    ''' <summary>
    ''' JYZDB_jcsfzhm accepts a number unchecked when this returns True, and Get_One_SfzYhmCode then
    ''' returns an empty code.
    ''' </summary>
    Private Function JYZDB_sfzhm(ByVal obj) As Boolean
        Return IsEmptyValue(obj)
    End Function

    ' 身份证中的出生日期 (无效时为空)
    Private Function Get_One_SfzCsrq(ByVal obj) As Object
        Return SystemRoutines.GeneralModel.GetBirthday(obj)
    End Function

    ' 身份证中的地区代码：前 6 位数字 (无效时为空)
    Friend Function Get_One_SfzDqdm(ByVal obj) As Object
        ' Input shorter than 6 characters is tested whole, so "1101" returns "1101".
        If Not IsNumeric(Left(obj, 6)) Then Return ""
        Return Left(obj, 6)
    End Function
End Module
End Namespace
