' Resets and seeds the program's stored configuration. RecoveryDefaultData empties tbSystemInfo
' and inserts one default row built by GetDefaultSystemRow. It then writes each named setting and
' the nine BankRate entries into tbSysSet as "name,value" pairs through gDb.Save_Data, copies
' several of them into global variables, and finally switches off auto-run. saveBankRateOnSysNo
' writes the same nine BankRate values, but only when no BankRate01 row is found. Both methods use
' the database helpers inherited from clsDatabaseLink and the shared gDb object.
Partial Public Class clsSystemSetting
    Inherits clsDatabaseLink

    ''' <summary>
    ''' Builds the single default tbSystemInfo row as one string of 18 comma-joined values with no
    ''' trailing comma; the order of the values must match the field list the caller passes to
    ''' Insert. Booleans concatenate as "True" or "False", and the result is a String even though
    ''' the return type is Object.
    ''' </summary>
    Private Function GetDefaultSystemRow() As Object
        Dim strRow As String = ""
        strRow &= 1 & ","
        strRow &= False & ","
        strRow &= True & ","
        strRow &= "Default,"
        strRow &= 3 & ","
        strRow &= 3 & ","
        strRow &= 3 & ","
        strRow &= "00,"
        ' ToWin32 packs the colour into an integer with red in the low byte, so Color.Blue becomes
        ' 16711680 (hex FF0000) and Color.White becomes 16777215.
        strRow &= ColorTranslator.ToWin32(Color.Blue) & ","
        strRow &= ColorTranslator.ToWin32(Color.DeepPink) & ","
        strRow &= ColorTranslator.ToWin32(Color.White) & ","
        strRow &= "Text1,"
        strRow &= 1 & ","
        strRow &= True & ","
        ' The row is stamped with today's date, the current version text and the current time, so
        ' each reset records when it happened.
        strRow &= FormatDateText(CStr(Today), "yyyy-MM-dd") & ","
        strRow &= gVersionText & ","
        strRow &= ToTimeText(Now) & ","
        strRow &= "0"
        Return strRow
    End Function

    ''' <summary>
    ''' Restores factory settings. Every setting write follows one pattern: the name goes into
    ''' condition, result becomes "name,value," and Save_Data receives condition both as the first
    ''' value and as the key to match on SetName.
    ''' </summary>
    Public Sub RecoveryDefaultData()
        Dim result As Object
        Dim condition As Object
        Dim tmpValue As String
        Dim i As Double

        ' The table is emptied before the insert, so the default row ends up as its only row.
        Delete_All("tbSystemInfo")
        Insert("tbSystemInfo", "SystemInfoFields", CStr(GetDefaultSystemRow()), "InfoType")

        condition = "Setting01"
        result = condition & ","
        result &= True & ","
        ' Concatenating True yields "Setting01,True," as the text handed to Save_Data.
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        condition = "Setting02"
        result = condition & ","
        result &= 0.003 & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")
        ' The global copy is set right after the save, so code that reads gDefaultFeeRate sees the
        ' stored value without reloading it.
        gDefaultFeeRate = 0.003

        condition = "Setting03"
        result = condition & ","
        result &= 0.0 & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")
        gInitialAmount = 0

        condition = "Setting04"
        result = condition & ","
        result &= "0"
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        condition = "Setting05"
        result = condition & ","
        result &= "0"
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        condition = "Setting06"
        result = condition & ","
        result &= True & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")
        gEnabledFlag = True

        condition = "Setting07"
        result = condition & ","
        result &= True & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        condition = "Setting08"
        result = condition & ","
        result &= False & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        condition = "Setting09"
        result = condition & ","
        result &= True & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        condition = "Setting10"
        result = condition & ","
        result &= False & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        condition = "Setting11"
        result = condition & ","
        result &= False & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        ' tmpValue is used for both the stored value and the global, so the two cannot drift
        ' apart.
        tmpValue = "Default01"
        condition = "Setting12"
        result = condition & ","
        result &= tmpValue & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")
        gDefaultText = tmpValue

        condition = "Setting13"
        result = condition & ","
        result &= False & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        condition = "Setting14"
        result = condition & ","
        result &= True & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        ' 默认费率
        i = 0.0135
        ' i is a Double, so concatenation gives its shortest text form; for example, 0.0135
        ' becomes "BankRate01,0.0135,".
        condition = "BankRate01"
        result = condition & ","
        result &= i & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        i = 0.0155
        condition = "BankRate02"
        result = condition & ","
        result &= i & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        i = 0.0175
        condition = "BankRate03"
        result = condition & ","
        result &= i & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        i = 0.0225
        condition = "BankRate04"
        result = condition & ","
        result &= i & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        i = 0.0275
        condition = "BankRate05"
        result = condition & ","
        result &= i & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        i = 0.0275
        condition = "BankRate06"
        result = condition & ","
        result &= i & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        i = 0.0135
        condition = "BankRate07"
        result = condition & ","
        result &= i & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        i = 0.0155
        condition = "BankRate08"
        result = condition & ","
        result &= i & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        i = 0.0155
        condition = "BankRate09"
        result = condition & ","
        result &= i & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type03", "Type02")

        i = 5
        condition = "Setting15"
        result = condition & ","
        result &= i & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type03", "Type02")
        ' i holds 5.0, and CInt turns it into the integer 5 for the global.
        gDefaultCount = CInt(i)

        ' Resetting also turns off start-up with the system when it is currently enabled; the
        ' check means the change call is made only when auto-run is on.
        If gSystem.isApplicationAutoRun("") Then
            gSystem.setApplicationIsAutoRun(False)
        End If

    End Sub



    ''' <summary>
    ''' Seeds the nine BankRate values with the same numbers used by RecoveryDefaultData. Only
    ''' BankRate01 is looked up. If it exists, the method returns before writing anything, so any
    ''' existing rates are kept, including ones a user edited. If it is missing, all nine are
    ''' written.
    ''' </summary>
    Public Sub saveBankRateOnSysNo()
        Dim result As Object
        Dim isExist As Boolean
        Dim condition As Object
        Dim i As Double

        i = 0.0135
        condition = "BankRate01"
        isExist = gDb.In_Db("tbSysSet", "SetName", CStr(condition))
        If isExist Then Exit Sub
        result = condition & ","
        result &= i & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        ' From here on no existence check is made; each remaining rate is saved keyed on its
        ' SetName.
        i = 0.0155
        condition = "BankRate02"
        result = condition & ","
        result &= i & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        i = 0.0175
        condition = "BankRate03"
        result = condition & ","
        result &= i & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        i = 0.0225
        condition = "BankRate04"
        result = condition & ","
        result &= i & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        i = 0.0275
        condition = "BankRate05"
        result = condition & ","
        result &= i & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        i = 0.0275
        condition = "BankRate06"
        result = condition & ","
        result &= i & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        i = 0.0135
        condition = "BankRate07"
        result = condition & ","
        result &= i & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        i = 0.0155
        condition = "BankRate08"
        result = condition & ","
        result &= i & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

        i = 0.0155
        condition = "BankRate09"
        result = condition & ","
        result &= i & ","
        gDb.Save_Data("tbSysSet", "SetName", "SetName,SetValue", CStr(result), CStr(condition), "Type01", "Type02")

    End Sub


End Class
