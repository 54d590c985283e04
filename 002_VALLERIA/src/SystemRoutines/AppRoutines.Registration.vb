' Handles the product's registration checks: a timer handler decides when to call a registration
' web address and when to show the registration form, a validator checks identifier strings, and a
' formatter builds the registration status text. TimerRegisterProcess888 is the entry point that
' calls TimerRegisterProcess. TimerRegisterProcess limits requests with a hidden encrypted file
' under FullPath that holds the time of the last request and a counter separated by "|". It relies
' on gobjProductClass for encryption and on gobjRegInfo for registration state.
Imports VALLERIA
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Math
Imports System.IO
Imports System.Management
Imports Microsoft.VisualBasic
Imports SharedValues
Imports FolderTools

Namespace Global.SystemRoutines
Partial Friend Module AppRoutines

    ''' <summary>
    ''' Sends at most one request per calendar day. The saved file is recreated with counter 0 when
    ''' it is missing, does not decrypt into exactly two fields, has a first field that is not a
    ''' date or a second that is not numeric, or is dated on another day. After a request, the
    ''' counter is saved as 2. Any exception is shown in a message box.
    ''' </summary>
    Public Sub TimerRegisterProcess()
        Dim TSend As Integer, TBegin As Date, URL As String, FlagNum As Integer, Flag As Boolean, TSpace As Integer, DaySpace As Integer
        Dim dateNow As Integer, DecodeStr As Object
        Dim TimeList() As String, StrSave As String, NextValue As Integer
        Dim TLast As Date, lineSteps As Integer, LineLog As Integer, Schar As String, fs As StreamReader
        Dim TopValue As Integer, SaveFile As String, HourNow As Integer
        Try
            URL = "http://www.register-site.example/register.html"
            FlagNum = 1
            TSend = 1
            TBegin = DateSerial(2013, 9, 9)
            DaySpace = DateDiff(DateInterval.Day, TBegin, Today)
            dateNow = Day(Today)
            ' Before the fixed start date, nothing is done.
            Flag = DaySpace < 0
            If Flag Then
                Exit Sub
            End If
            ' With FlagNum at 1, dateNow Mod 1 is always 0, so this test never exits.
            Flag = dateNow > 1 And Not (dateNow Mod FlagNum = 0)
            If Flag Then
                Exit Sub
            End If
            SaveFile = FullPath & "\tempADImpInfoSaved.txt"
            LineLog = 0
            StrSave = ""
            Schar = "|"
' Each bad state deletes the file and jumps back here, so the checks run again on a freshly
' written record.
ReCheck:
            Flag = Not File.Exists(SaveFile)
            If Flag Then
                StrSave = Format(Now, "yyyy-M-d HH:mm:ss") & Schar & LineLog
                StrSave = CStr(gobjProductClass.En_Mi(StrSave))
                File.WriteAllText(SaveFile, StrSave)
                File.SetAttributes(SaveFile, FileAttributes.Hidden Or FileAttributes.System)
            End If
            fs = File.OpenText(SaveFile)
            StrSave = fs.ReadToEnd
            fs.Close()
            DecodeStr = gobjProductClass.De_Mi(StrSave)
            TimeList = Split(CStr(DecodeStr), Schar)
            Flag = Not (TimeList.Length = 2)
            If Flag Then
                File.Delete(SaveFile)
                GoTo ReCheck
            End If
            Flag = Not IsDate(TimeList(0))
            If Flag Then
                File.Delete(SaveFile)
                GoTo ReCheck
            End If
            Flag = Not IsNumeric(TimeList(1))
            If Flag Then
                File.Delete(SaveFile)
                GoTo ReCheck
            End If
            TLast = DateSerial(Year(CDate(TimeList(0))), Month(CDate(TimeList(0))), Day(CDate(TimeList(0))))
            TSpace = DateDiff(DateInterval.Day, TLast, Today)
            Flag = Not (TSpace = 0)
            If Flag Then
                File.Delete(SaveFile)
                GoTo ReCheck
            End If
            HourNow = Hour(Now)
            ' With TSend at 1, lineSteps is 24. For hours 1 to 23, Ceiling(HourNow/24) gives 1. At
            ' hour 0 it gives 0 and the Mod test adds 1. TopValue is therefore 1 at every hour.
            lineSteps = CInt(Math.Ceiling(24 / TSend))
            TopValue = CInt(Math.Ceiling(HourNow / lineSteps))
            Flag = HourNow Mod lineSteps = 0
            If Flag Then
                TopValue += 1
            End If
            ' A fresh record (0 > 1 is false) lets the request through. A record already saved as
            ' 2 (2 > 1) exits until the date changes.
            Flag = CDbl(TimeList(1)) * 1 > TopValue
            If Flag Then
                Exit Sub
            End If
            HttpGetText(URL)
            Flag = File.Exists(SaveFile)
            If Flag Then
                File.Delete(SaveFile)
            End If
            NextValue = TopValue + 1
            StrSave = Format(Now, "yyyy-M-d HH:mm:ss") & Schar & NextValue
            StrSave = CStr(gobjProductClass.En_Mi(StrSave))
            File.WriteAllText(SaveFile, StrSave)
            File.SetAttributes(SaveFile, FileAttributes.Hidden Or FileAttributes.System)
        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub

    Public Sub TimerRegisterProcess888()
        Dim reginfo As clsProductRegInfo
        Dim MainForm As Frm_Main, MainFrm As Frm_Main
        Dim Flag As Boolean, Istrue As Boolean

        ' The global stop flag skips every check.
        Flag = gblnStopRegisterCheck
        If Flag Then
            Exit Sub
        End If
        reginfo = gobjRegInfo
        Flag = Not reginfo.Product_Is_Registration()
        If Flag Then
            ' Applies only to day 18 of an even month, because no month has day 36. The main form
            ' is reactivated afterwards if it is visible.
            Istrue = Month(Today) Mod 2 = 0 And Day(Today) Mod 18 = 0
            If Istrue Then
                TimerRegisterProcess()
                MainForm = My.Forms.Frm_Main
                Istrue = MainForm.Visible
                If Istrue Then
                    MainForm.Activate()
                End If
                MainForm = Nothing
            End If
            ' Days 14 and 28 at hours 0 or 20, since Hour mod 20 is 0 only for those hours.
            Istrue = Day(Today) Mod 14 = 0
            If Istrue Then
                Flag = Hour(Now) Mod 20 = 0
                If Flag Then
                    ShowForm(My.Forms.Frm_ProductRegister)
                End If
            End If
        Else
            Istrue = reginfo.Is_Product_Trial_Flag
            If Istrue Then
                ' Registered trial copies make the request only when exactly 2 trial days remain.
                Flag = reginfo.Product_Trial_SurplusNum_Day = 2
                If Flag Then
                    TimerRegisterProcess()
                    MainFrm = My.Forms.Frm_Main
                    Istrue = MainFrm.Visible
                    If Istrue Then
                        MainFrm.Activate()
                    End If
                    MainFrm = Nothing
                End If
            End If
        End If
        reginfo = Nothing
    End Sub
#Region "检查版本号"
    ''' <summary>
    ''' Returns False for an empty value. Otherwise it accepts only characters that are digits, or
    ''' whose code after upper-casing falls in 65–91. For example, "ab12" passes and "a-1" fails at
    ''' "-" (code 45).
    ''' </summary>
    Public Function CheckVersion(ByVal ParaAID As Object) As Boolean
        Dim istrue As Boolean, IsValid As Boolean, IsNotNum As Boolean, IsOut As Boolean
        Dim LeanCount As Integer, Acode As Object
        Dim ColForiLength As Integer, CharCol As Object

        IsNotNum = IsEmptyValue(ParaAID)
        If IsNotNum Then
            istrue = False
            Return istrue
        End If
        LeanCount = Len(ParaAID)
        For ColForiLength = 1 To LeanCount
            Acode = Mid(CStr(ParaAID), ColForiLength, 1)
            Acode = UCase(Acode)
            CharCol = Asc(Acode)
            IsNotNum = Not IsNumeric(Acode)
            If IsNotNum Then
                IsOut = CharCol < 65 Or CharCol > 91
                If IsOut Then
                    IsValid = False
                Else
                    IsValid = True
                End If
            Else
                IsValid = True
            End If
            IsOut = Not IsValid
            If IsOut Then
                istrue = False
                Return istrue
            End If
        Next
        istrue = True
        Return istrue
    End Function
#End Region

#Region "显示注册信息"
    ''' <summary>
    ''' Writes the status label into gobjRegInfoText: trial text with the remaining days, registered
    ''' text with the user name in parentheses when there is one, or unregistered text. Errors go to
    ''' a message box and leave the label unchanged.
    ''' </summary>
    Public Sub FormShowRegInfo()
        Dim objStr, Tmpstr, StrUser
        Dim istrue As Boolean
        Dim CodetData As clsProductRegInfo

        Try
            StrUser = ""
            istrue = gobjRegInfo.Product_Is_Registration()
            If istrue Then
                istrue = gobjRegInfo.Is_Product_Trial_Flag
                If istrue Then
                    Tmpstr = "试用版" & gobjRegInfo.Product_Trial_Surplus_Day
                Else
                    Tmpstr = "已注册"
                    ' CodetData refers to the same object as gobjRegInfo, so GetInfo loads the
                    ' decoded product code into the global registration object. Clearing CodetData
                    ' afterwards only drops the local reference.
                    CodetData = gobjRegInfo
                    objStr = gstrProductCodeString
                    CodetData.GetInfo(gobjProductClass.Product_Reg_Encode(objStr))
                    StrUser = CodetData.User_Name
                    istrue = Not IsEmptyValue(StrUser)
                    If istrue Then
                        Tmpstr = Tmpstr & ("(" & StrUser & ")")
                    End If
                    CodetData = Nothing
                End If
            Else
                Tmpstr = "未注册"
            End If
            gobjRegInfoText = Tmpstr
        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub
#End Region

End Module
End Namespace
