Imports VALLERIA
Namespace Global.SharedState

''' <summary>
''' Shared values of the running program that GlobalDefinitions does not hold (start-up
''' progress, database state, calendar tip texts ...). The two helper objects here are the
''' instances GlobalDefinitions creates, reached under names of their own.
''' </summary>
Module RuntimeState
    ' 共享的对象
    Public hc8x3vcglgo As clsEncryptCodeFunc = EncryptCodeFunc
    Public jr4x3jYmRgu As clsProductRegInfo = ProductRegInfo

    Public SoundFolderPath As String = AppPath & "\Sound\"           ' 声音文件夹

    ' 数据库状态
    Public DatabaseState As Integer
    Public Const DatabaseStateBusy As Integer = 1                      ' 忙
    Public Const DatabaseStateIdle As Integer = 0                      ' 空闲

    Public StartupPercent As Integer                                ' 启动进度
    Public JfhxIccxar0 As String = ""
    Public OC3xIUt99D6 As Boolean
    Public IHPxIT2Qjp1 As String = ""                            ' 注册状态信息
    Public VykxI2m3ijp As String = ""
    Public IsLoadingHolidays As Boolean                                ' 正在读取今年的节日
    Public ScriptImportFlag As Boolean
    Public GanZhiCalcMethod As String = ""                            ' 干支计算方式
    Public SuppressFormOpen As Boolean
    Public FormsCloseFinished As Boolean = True
    Public pf5xIYPBatH As Object = 0.003
    Public FeeRate As Object = 0.0
    Public MDyx3qHkL2d As Object = 5
    Public HolidayRecords(,) As Object

    ' 日历提示的各段文字
    Public JNmxI03VYuh, PClxILN2ljO, CurrentJieQiTime, CalendarTodayText, hT1x3ZAJavZ, kKVxI88CZGP As Object
    Public oVLxIJ8t764, pxkxIo05aUt, wcMxIlbkSEZ, yIPxI6LrBoO, CalendarTipParts As Object
End Module

End Namespace
