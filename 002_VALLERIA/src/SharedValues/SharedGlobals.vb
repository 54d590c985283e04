Imports VALLERIA
Namespace Global.SharedValues

''' <summary>
''' Shared values: the three objects below are the same instances as in GlobalDefinitions (the
''' registration and trial code reads them by these names), then the trial marker folders and
''' the texts of today's calendar tip.
''' </summary>
Module SharedGlobals
    ' 共享的对象
    Public NnErSxusfTa As clsEncryptCodeFunc = EncryptCodeFunc
    Public qEMrSh1fhhZ As clsAPIFunction = APIFunction
    Public aQarSeMxhTS As clsProductRegInfo = ProductRegInfo

    Public c4ErvvtrKi1 As String = ""                            ' 试用标记的目录
    Public aVErvR8uU8w As String = ""
    Public HTSrvmtV9ys As Boolean

    ' 日历提示的各段文字
    Public A76rvgali49, CalendarDateText, E7arv0kM0p4, ElcrvkgcBxE, KwarvFwOO5D, NkErvH1mokq As String
    Public CalendarLunarText, gsMrv9gShPY, nCOrvLcNJyB, CalendarJieQiTime As String
End Module

End Namespace
