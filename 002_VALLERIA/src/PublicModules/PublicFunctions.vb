' Shared Windows Forms helpers for counting substrings, showing a camera's ping status, filling a
' year combo box from database dates, saving a chart image, disposing a modal form, setting
' tooltips and trimming process memory. Every public routine takes its controls as Object and
' casts them to the expected type. Each one catches any exception and shows it in a message box
' instead of passing it to the caller. subBindGroup reads four values through the shared
' GlobalData.DbModule recordset and connection, then closes the recordset and disconnects before
' it uses them.
Imports VALLERIA
Imports System.Windows.Forms.DataVisualization.Charting

Namespace Global.PublicModules
Partial Module PublicFunctions

    ''' <summary>
    ''' 统计字符串出现的次数
    ''' </summary>
    Private Function GetStringCount(ByVal strSource As Object, ByVal strFind As Object) As Integer
        ' Counts matches with 1-based InStr, which returns 0 once no further match exists; both
        ' arguments must really be Strings, or DirectCast throws.
        Dim intCount As Integer
        Dim intPosition As Integer

        intCount = 0
        intPosition = 1
        intPosition = InStr(intPosition, DirectCast(strSource, String), DirectCast(strFind, String))
        Do While intPosition <> 0
            intCount = intCount + 1
            ' The search resumes one character past the last hit, not past the whole match, so
            ' overlapping matches count: "aa" in "aaa" is found at 1 and 2, giving 2.
            intPosition = intPosition + 1
            intPosition = InStr(intPosition, DirectCast(strSource, String), DirectCast(strFind, String))
        Loop
        Return intCount
    End Function

    ''' <summary>
    ''' 自动连接高清摄像头
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 2010-8-22
    ''' </history>
    Public Sub AutoConnectSpecialCameraExt(ByVal tbxCameraIp As Object, ByVal lbCameraStat As Object)
        Dim isDigital As Boolean '是否为数字
        Dim cameraIp As Object
        Dim strCameraStat As String = "" '摄像头状态
        Try
            ' The casts need a TextBox and a Label; any other type throws InvalidCastException,
            ' which the Catch reports.
            cameraIp = CType(tbxCameraIp, TextBox).Text
            ' Only numeric text is pinged; otherwise the label gets strCameraStat's initial value
            ' instead of a ping result.
            isDigital = IsNumeric(cameraIp)
            If isDigital Then
                strCameraStat = TheUserCode.Common.GetPingStatus(cameraIp)
            End If

            '显示摄像头状态
            CType(lbCameraStat, Label).Text = strCameraStat
        Catch ex As Exception
            MsgBox("错误：" & ex.Message, MsgBoxStyle.Exclamation, "温馨提示")
        End Try
    End Sub
    ''' <summary>
    ''' 加载年份下拉列表
    ''' </summary>
    ''' <param name="comboName"></param>
    ''' <remarks></remarks>
    ''' <history>
    ''' 2010-9-2
    ''' </history>
    Public Sub subBindGroup(ByVal comboName As Object)
        Dim arrayGroup() As Object
        Dim dateValue3 As Object
        Dim dateValue4 As Object
        Dim dateBeginTime As Date
        Dim intBeginYear As Integer
        Dim dateEndTime As Date
        Dim intEndYear As Integer
        Dim dateValue1 As Object
        Dim dateValue2 As Object
        Dim strGroup As String = ""
        Dim strSplit As String = "-"
        Dim intDays As Integer
        Dim i As Integer

        Dim s2 As Object
        Dim rst1 As ADODB.Recordset
        Dim rst2 As ADODB.Recordset
        Dim rst3 As ADODB.Recordset
        Dim rst4 As ADODB.Recordset

        Dim c2 As System.Windows.Forms.ComboBox
        Dim blnFlag As Boolean

        Try

            s2 = ""
            ' Each query reads only the first field of the recordset's current row;
            ' dateValue1/dateValue2 form one begin/end pair and dateValue3/dateValue4 another.
            GlobalData.DbModule.Rst = GlobalData.DbModule.DbConn.QueryExt(CStr(s2))
            rst1 = GlobalData.DbModule.Rst
            dateValue1 = rst1.Fields(0).Value
            rst1.Close()
            rst1 = Nothing

            s2 = ""
            GlobalData.DbModule.Rst = GlobalData.DbModule.DbConn.QueryExt(CStr(s2))
            rst2 = GlobalData.DbModule.Rst
            dateValue2 = rst2.Fields(0).Value
            rst2.Close()
            rst2 = Nothing

            s2 = ""
            GlobalData.DbModule.Rst = GlobalData.DbModule.DbConn.QueryExt(CStr(s2))
            rst3 = GlobalData.DbModule.Rst
            dateValue3 = rst3.Fields(0).Value
            rst3.Close()
            rst3 = Nothing

            s2 = ""
            GlobalData.DbModule.Rst = GlobalData.DbModule.DbConn.QueryExt(CStr(s2))
            rst4 = GlobalData.DbModule.Rst
            dateValue4 = rst4.Fields(0).Value
            ' rst4 is the same object still held in GlobalData.DbModule.Rst, which is closed
            ' through that reference next.
            rst4 = Nothing

            GlobalData.DbModule.Rst.Close()
            GlobalData.DbModule.Rst = Nothing
            GlobalData.DbModule.DbConn.DbDisconnect()

            ' If neither begin candidate is a date, the method returns and the combo box keeps its
            ' current contents.
            blnFlag = Not IsDate(dateValue1) And Not IsDate(dateValue3)
            If blnFlag Then
                Exit Sub
            End If

            ' With both begin dates present, the range is the overlap: the later begin and the
            ' earlier end. Example: begins 2008-03-01 and 2009-01-01 give DateDiff > 0, so
            ' 2009-01-01; ends 2012-05-01 and 2011-06-01 give DateDiff < 0, so 2011-06-01.
            blnFlag = IsDate(dateValue1) And IsDate(dateValue3)
            If blnFlag Then
                intDays = CInt(DateDiff(DateInterval.Day, CDate(dateValue1), CDate(dateValue3)))
                blnFlag = intDays > 0
                If blnFlag Then
                    dateBeginTime = CDate(dateValue3)
                Else
                    dateBeginTime = CDate(dateValue1)
                End If

                intDays = CInt(DateDiff(DateInterval.Day, CDate(dateValue2), CDate(dateValue4)))
                blnFlag = intDays > 0
                If blnFlag Then
                    dateEndTime = CDate(dateValue2)
                Else
                    dateEndTime = CDate(dateValue4)
                End If
            Else
                ' Only one pair has a begin date, so that pair's own end is used; CDate on an end
                ' that is not a date throws and is reported.
                blnFlag = IsDate(dateValue1)
                If blnFlag Then
                    dateBeginTime = CDate(dateValue1)
                    dateEndTime = CDate(dateValue2)
                Else
                    dateBeginTime = CDate(dateValue3)
                    dateEndTime = CDate(dateValue4)
                End If
            End If

            ' Only the year parts matter; months and days are dropped.
            intBeginYear = Year(dateBeginTime)
            intEndYear = Year(dateEndTime)

            ' Step -1 from intEndYear down to intBeginYear lists the years newest first.
            For i = intEndYear To intBeginYear Step -1
                ' strGroup starts with the separator, so Split yields an empty first element:
                ' years 2011 to 2009 build "-2011-2010-2009". If the end year is before the begin
                ' year, the loop doesn't run.
                strGroup = strGroup & strSplit & CStr(i)
            Next

            arrayGroup = Split(strGroup, strSplit)

            c2 = CType(comboName, ComboBox)
            ' BeginUpdate and EndUpdate suspend repainting while the combo box binds to the new
            ' array.
            c2.BeginUpdate()

            '设置数据源
            c2.DataSource = arrayGroup

            c2.EndUpdate()
            c2 = Nothing

        Catch ex As Exception
            MsgBox("错误：" & ex.Message, MsgBoxStyle.Exclamation, "温馨提示")
        End Try

    End Sub

    ''' <summary>
    ''' 保存图片
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 2010-3-13
    ''' </history>
    Public Sub subSaveFileExt(ByVal dialogName As Object, ByVal chartName As Object)
        Dim typeFormatt As ChartImageFormat
        Dim strFileName As String
        Dim strExtension As String
        Dim saveDialog As System.Windows.Forms.SaveFileDialog

        Try

            ' The dialog's name, title and filter are reset before each showing.
            saveDialog = CType(dialogName, SaveFileDialog)
            saveDialog.FileName = ""
            saveDialog.Title = ""
            saveDialog.Filter = ""

            ' Cancelling the dialog skips the save entirely.
            If saveDialog.ShowDialog() = DialogResult.OK Then
                If Not TheUserCode.Common.IsEmptyString(saveDialog.FileName) Then
                    strFileName = saveDialog.FileName
                    strExtension = strFileName.Substring(strFileName.LastIndexOf(""))
                    ' Jpeg is preset, so an extension that matches none of the cases still has a
                    ' format.
                    typeFormatt = ChartImageFormat.Jpeg
                    strExtension = strFileName.Substring(strFileName.LastIndexOf(""))

                    Select Case strExtension
                        Case ""
                            typeFormatt = ChartImageFormat.Png
                        Case ""
                            typeFormatt = ChartImageFormat.Jpeg
                        Case ""
                            typeFormatt = ChartImageFormat.Gif
                        Case ""
                            typeFormatt = ChartImageFormat.Bmp
                    End Select

                    ' Errors while writing the file, such as an unwritable path, go to the Catch.
                    CType(chartName, Chart).SaveImage(strFileName, typeFormatt)
                    MsgBox("", MsgBoxStyle.Exclamation, "")
                End If
            End If

            saveDialog = Nothing

        Catch ex As Exception
            MsgBox("错误：" & ex.Message, MsgBoxStyle.Exclamation, "温馨提示")
        End Try
    End Sub
    ''' <summary>
    ''' 删除停留在任务栏的关闭窗体 
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 2010-11-15
    ''' </history>
    Public Sub DeleteDisposeTaskbar(ByVal controlIn As Object)
        Dim frmOpen As Form
        Dim frmCurrent As Form

        Try
            ' Only a form shown modally is handled; for any other form the method does nothing.
            If CType(controlIn, Form).Modal Then
                ' The first visible form in OpenForms order is activated, so focus moves there
                ' before the modal form is disposed.
                For Each frmOpen In My.Application.OpenForms
                    frmCurrent = frmOpen
                    If frmCurrent.Visible Then
                        frmCurrent.Activate()
                        Exit For
                    End If
                    frmCurrent = Nothing
                Next
                CType(controlIn, System.ComponentModel.Component).Dispose()
            End If

        Catch ex As Exception
            MsgBox("错误：" & ex.Message, MsgBoxStyle.Exclamation, "温馨提示")
        End Try
    End Sub
    ''' <summary>
    ''' 鼠标移动到label显示提示
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 2011-1-8
    ''' </history>
    Public Sub Subshowtoptip(ByVal controlId As Object, ByVal toollable As Object, ByVal tipString As Object, ByVal isOn As Boolean)
        Dim toolTip1 As System.Windows.Forms.ToolTip
        Dim willOpen As Boolean

        Try
            toolTip1 = CType(controlId, System.Windows.Forms.ToolTip)
            willOpen = isOn
            ' isOn chooses between the given text and a blank text for the same control.
            If willOpen Then
                toolTip1.SetToolTip(CType(toollable, Control), DirectCast(tipString, String))
            Else
                toolTip1.SetToolTip(CType(toollable, Control), "")
            End If
            ' Active is set to True whichever branch ran, so the ToolTip stays enabled.
            toolTip1.Active = True

            toolTip1 = Nothing

        Catch ex As Exception
            MsgBox("错误：" & ex.Message, MsgBoxStyle.Exclamation, "温馨提示")
        End Try
    End Sub
    ''' <summary>
    ''' 释放内存的方法:GC
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 2011-4-26
    ''' </history>
    Public Sub subReleseMemoryExt()

        Try
            ' Collecting first lets freed managed memory be released before the working set is
            ' adjusted.
            GC.Collect()
            Dim objProess As Process
            objProess = Process.GetCurrentProcess()
            ' Assigning MinWorkingSet on the current process makes the system apply new
            ' working-set limits; a value the system rejects throws and is reported by the Catch.
            objProess.MinWorkingSet = New IntPtr(5) '减少工作数
            ' A fresh Process object is fetched and the same assignment is repeated.
            objProess = System.Diagnostics.Process.GetCurrentProcess
            objProess.MinWorkingSet = New IntPtr(5)  '再次调用，优化

        Catch ex As Exception
            MsgBox("错误：" & ex.Message, MsgBoxStyle.Exclamation, "温馨提示")
        End Try

    End Sub
End Module
End Namespace
