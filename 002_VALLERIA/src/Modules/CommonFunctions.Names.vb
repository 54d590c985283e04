Imports VALLERIA
Namespace Global.Modules
Partial Module CommonFunctions
    ' The routines the forms reach as CommonFunctions.X; each hands on to the routine of the
    ' program that does the job.

    Public Function IsBlank(ByVal Value As Object) As Boolean
        ' Goes through IsEmptyValue below rather than straight to Public_Main, so both names
        ' always follow the same blank rule.
        Return IsEmptyValue(Value)
    End Function

    Public Function IsEmptyValue(ByVal Value As Object) As Boolean
        ' Qualified as Public_Main.IsEmptyValue because an unqualified call inside this module
        ' would bind to this module's own IsEmptyValue and call itself.
        Return Public_Main.IsEmptyValue(Value)
    End Function

    Public Function RoundNumber(ByVal Value As Object, Optional ByVal Digits As Integer = 2) As Double
        ' Defaults to 2 decimals, while FormatDecimal below defaults to 4, so a caller that leaves
        ' Digits out of both gets two different precisions.
        Return RoundValue(Value, Digits)
    End Function

    Public Function FormatDecimal(ByVal Value As Object, Optional ByVal Digits As Integer = 4) As Object
        Return Format_Amount(Value, Digits)
    End Function

    Public Function DateTimeToText(ByVal Value As Object) As String
        Return Format_Date_Time(Value)
    End Function

    Public Function FormatDateText(ByVal Value As Object, Optional ByVal FormatText As String = "yyyy-MM-dd") As String
        Return FormatDate(Value, FormatText)
    End Function

    Public Function ConvertDate(ByVal Value As Object, Optional ByVal FormatText As String = "yyyy-MM-dd") As String
        Return FormatDate(Value, FormatText)
    End Function

    ' 数字位数 (如 4) 时按金额，否则按日期格式
    Public Function FormatText(ByVal Value As Object, Optional ByVal FormatString As Object = "yyyy-MM-dd") As Object
        ' Any numeric FormatString takes the amount path, numeric text included: "2" gives 2
        ' decimals, and "0.00" also passes IsNumeric, so CInt turns it into 0 decimals rather than
        ' a pattern.
        If IsNumeric(FormatString) Then Return Format_Amount(Value, CInt(FormatString))
        ' Anything not numeric, such as "yyyy/MM/dd", is taken as a date pattern.
        Return FormatDate(Value, CStr(FormatString))
    End Function

    Public Function FillTemplate(ByVal Template As String, ByVal Value As String) As String
        ' Template must mark the value with {0}; any literal brace in it must be doubled, or
        ' String.Format throws FormatException.
        Return String.Format(Template, Value)
    End Function

    Public Function GetControlValue(ByVal ctrl As Object) As String
        Return Public_Main.GetControlValue(ctrl)
    End Function

    Public Function GetInputValue(ByVal ctrl As Object) As String
        Return Public_Main.GetControlValue(ctrl)
    End Function

    Public Function ValidateNumberInput(ByVal ctrl As Object, Optional ByVal MinValue As Double = -1, Optional ByVal MaxValue As Double = -1, Optional ByVal Text As String = "", Optional ByVal n As Boolean = False, Optional ByVal o As Boolean = False) As Boolean
        ' All six arguments go on unchanged and in the same order, including the -1 defaults for
        ' both limits.
        Return AppModules.AppFunctions.ValidateNumberRange(ctrl, MinValue, MaxValue, Text, n, o)
    End Function

    ' 用 M_Sql_Table 中该名字的 SQL 填充下拉框
    Public Sub BindComboItems(ByVal ctrl As Object, ByVal SqlName As Object, Optional ByVal h As Boolean = False, Optional ByVal m As Boolean = False, Optional ByVal n As String = "", Optional ByVal o As Boolean = True)
        ' h, m, n and o go on in order with the same defaults, so callers through
        ' Common.CommonFunctions get the same result as direct callers.
        SystemRoutines.AppRoutines.FillComboFromSql(ctrl, SqlName, h, m, n, o)
    End Sub

    Public Sub BindDepartmentCombo(ByVal ctrl As Object, ByVal SqlName As Object, ByVal SelectedText As Object)
        ' The list is filled first and the text set afterwards, so SelectedText is applied to the
        ' freshly filled box.
        SystemRoutines.AppRoutines.FillComboFromSql(ctrl, SqlName)
        ' SelectedText & "" turns Nothing into "", and ctrl must be a ComboBox or CType throws
        ' InvalidCastException.
        CType(ctrl, ComboBox).Text = CStr(SelectedText & "")
    End Sub

    ' 复制附件，返回其相对路径
    Public Function GetAttachmentPath(ByVal SourceFile As Object, ByVal Id As Object, ByVal FileDate As Date) As String
        Return Copy_Voucher_File(SourceFile, Id, FileDate)
    End Function

    Public Function GetVoucherFullPath(ByVal RelativePath As Object) As Object
        Return SystemRoutines.AppRoutines.GetVoucherAbsolutePath(RelativePath)
    End Function

    Public Class Tools
        ''' <summary>
        ''' Same routine as FormatDecimal, reachable as CommonFunctions.Tools.FormatAmount; 4
        ''' decimals unless Digits is given.
        ''' </summary>
        Public Shared Function FormatAmount(ByVal Value As Object, Optional ByVal Digits As Integer = 4) As Object
            Return Format_Amount(Value, Digits)
        End Function

        ' 记入操作日志：模块名与内容
        Public Shared Sub WriteLog(ByVal ModuleName As Object, ByVal Text As Object, ParamArray ByVal More() As Object)
            ' Writes through SystemLogRecord.Insert with the module name first and the text
            ' second.
            SystemLogRecord.Insert(ModuleName, Text)
        End Sub
    End Class
End Module

''' <summary>
''' The shared objects the finance budget analysis reaches as Modules.RecordsetID.X.
''' </summary>
Class RecordsetID
    ''' <summary>
    ''' Each shared field takes its global object once, when RecordsetID is first initialized; a
    ''' later reassignment of the global is not seen here, unlike rsDAT.
    ''' </summary>
    Public Shared DB As clsDatabaseLink = DatabaseLink
    Public Shared DGV_Setting As clsDataGridViewSetting = DataGridViewSetting
    Public Shared Subject As clsTree = TreeHelper

    Public Shared Property rsDAT As Object
        Get
            ' Reads Rs on every access instead of holding a copy, so it always returns the current
            ' recordset.
            Return Rs
        End Get
        Set(ByVal value As Object)
            Rs = value
        End Set
    End Property
End Class

''' <summary>
''' The operation log under the names Modules.Insert, Modules.Get_module_name and
''' Modules.M_Module.M_Log.
''' </summary>
Module M_Module
    ''' <summary>
    ''' M_Log holds the log object taken at initialization, while Insert and Get_module_name below
    ''' read SystemLogRecord on each call.
    ''' </summary>
    Public M_Log As clsSystemLogRecord = SystemLogRecord

    Public Sub Insert(ByVal module_name As Object, ByVal operate_way As Object)
        SystemLogRecord.Insert(module_name, operate_way)
    End Sub

    Public Function Get_module_name(ByVal Win_Name As Object) As Object
        Return SystemLogRecord.Get_module_name(Win_Name)
    End Function
End Module
End Namespace
