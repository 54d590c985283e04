' Helpers for photo files under the local app data folder. They copy a source file into a
' subfolder chosen by an id prefix, let the user pick an image of at most 5 MB, turn a stored name
' back into a full path, show an image in a larger viewer form, and delete photo files along with
' their records. Each routine catches its own exceptions and reports them in a message box instead
' of throwing. The two functions then return an empty string.
Imports VALLERIA
Imports SharedState

Namespace Global.AppModules
Partial Module AppFunctions
    ''' <summary>
    ''' Returns "" when the source or pid is empty, the source file is missing, or any step throws.
    ''' Otherwise it returns the copied file's path with the pid folder prefix removed.
    ''' </summary>
    Public Function SavePidFile(ByVal sourceFile As Object, _
                  ByVal pid As Object, _
                  ByVal UtcOutDateTime As DateTime) _
                  As String
        Dim str2 As String
        Dim toFullFile As String
        Dim pidFolder As String
        Dim toFileName As String
        Dim str1 As String
        Dim pidPrefix As String
        Dim myRtnStr As String = ""
        Try
            ' sourceFile is an Object, so this assignment relies on late-bound conversion to
            ' String.
            Dim toSourceFile As String = sourceFile
            If IsNullOrEmptyValue(toSourceFile) Or IsNullOrEmptyValue(pid) Then
                Return myRtnStr
            End If
            If System.IO.File.Exists(toSourceFile) = False Then
                Return myRtnStr
            End If

            ' Reverse, cut up to the first separator, then reverse back to keep only the text
            ' after the last separator. For "aSbSc" the reversed "cSbSa" gives "c". If the
            ' separator is absent, InStr returns 0 and Mid gets length -1, which throws into the
            ' Catch.
            str2 = StrReverse(toSourceFile)
            str2 = Mid(str2, 1, InStr(str2, My.Resources.str1025) - 1)
            str2 = StrReverse(str2)
            ' The new name joins pid, the UTC time in the resource format, and the encoded
            ' trailing part of the source path, so the same pid saved at different times gives
            ' different names.
            str1 = pid & My.Resources.str2095 & _
                Format(UtcOutDateTime, My.Resources.str1581) & _
                My.Resources.str2338 & cls.My_Encode(str2)

            pidFolder = gtLocalAppDataFolder & My.Resources.str2335
            If Not System.IO.Directory.Exists(pidFolder) Then
                System.IO.Directory.CreateDirectory(pidFolder)
            End If

            toFileName = pidFolder
            ' Left returns the whole pid when it has fewer than four characters. An unmatched
            ' prefix falls through to the default subfolder.
            pidPrefix = Left(pid, 4)
            If pidPrefix = My.Resources.str059 Then
                toFileName = toFileName & My.Resources.str2336
            ElseIf pidPrefix = My.Resources.str1614 Then
                toFileName = toFileName & My.Resources.str1130
            ElseIf pidPrefix = My.Resources.str097 Then
                toFileName = toFileName & My.Resources.str1991
            ElseIf pidPrefix = My.Resources.str120 Then
                toFileName = toFileName & My.Resources.str523
            Else
                toFileName = toFileName & My.Resources.str2337
            End If

            If Not System.IO.Directory.Exists(toFileName) Then
                System.IO.Directory.CreateDirectory(toFileName)
            End If
            toFullFile = toFileName & My.Resources.str1069 & _
                        str1 & My.Resources.str184
            ' An existing target is deleted first, even though Copy is also told to overwrite.
            If System.IO.File.Exists(toFullFile) = True Then
                System.IO.File.Delete(toFullFile)
            End If
            System.IO.File.Copy(toSourceFile, toFullFile, True)
            ' Replace removes every occurrence of pidFolder, so the result is relative and starts
            ' with the subfolder part.
            myRtnStr = Replace(toFullFile, pidFolder, "")
        Catch ex As Exception
            MsgBox(My.Resources.str2340 & _
                    ex.Message, MsgBoxStyle.Exclamation, _
                    My.Resources.str2080)
        End Try
        Return myRtnStr
    End Function

    ''' <summary>
    ''' Untyped parameters are cast late: sourceObj to OpenFileDialog, sourceFileName to TextBox,
    ''' objPhotoPic to PictureBox. A wrong type ends in the Catch message.
    ''' </summary>
    Public Sub SelectPhotoFile(ByVal sourceObj, _
                       ByVal sourceFileName, _
                       ByVal objPhotoPic)
        Dim myFileFullName As String
        Dim myFileInfo As System.IO.FileInfo
        Dim myFileSizeForM As Double
        Dim openFileDlgSourceFile As OpenFileDialog
        Try
            ' Nothing is shown or changed unless the registration check passes.
            If Not gErrLog.Product_Is_Registration() Then
                MsgBox(My.Resources.str2349, MsgBoxStyle.Exclamation, My.Resources.str2350)
                Exit Sub
            End If

            openFileDlgSourceFile = sourceObj
            openFileDlgSourceFile.Filter = My.Resources.str2342
            openFileDlgSourceFile.FileName = ""
            openFileDlgSourceFile.Title = My.Resources.str2341
            If openFileDlgSourceFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
                myFileFullName = openFileDlgSourceFile.FileName
                If IsNullOrEmptyValue(myFileFullName) Then Exit Sub

                myFileInfo = New System.IO.FileInfo(myFileFullName)
                ' Size is in MiB rounded to two decimals before the test. 5,245,000 bytes is
                ' 5.002, rounds to 5.00 and is accepted. 5,250,000 bytes rounds to 5.01 and is
                ' rejected.
                myFileSizeForM = Math.Round(myFileInfo.Length / 1024 / 1024, 2)
                If myFileSizeForM > 5 Then
                    MsgBox(My.Resources.str2343 & _
                          My.Resources.str2344, _
                          MsgBoxStyle.Exclamation, My.Resources.str2345)
                    Exit Sub
                End If

                ' The controls change only after the size check passes. A cancelled dialog leaves
                ' them as they were.
                CType(sourceFileName, TextBox).Text = myFileFullName
                CType(objPhotoPic, PictureBox).ImageLocation = myFileFullName
            End If

            openFileDlgSourceFile = Nothing
        Catch ex As Exception
            MsgBox(My.Resources.str2347 & ex.Message, _
                  MsgBoxStyle.Exclamation, My.Resources.str1620)
        End Try
    End Sub

    ''' <summary>
    ''' With no declared return type this returns an Object. It holds "" for an empty name or a
    ''' missing file (after a message), otherwise the full path.
    ''' </summary>
    Public Function GetPhotoFilePath(ByVal fileName)
        Dim myFile2 As String
        Dim myPath2 As String
        Dim myRtnStr As Object = ""
        Try
            If IsNullOrEmptyValue(fileName) Then
                Return myRtnStr
            End If

            myPath2 = gtLocalAppDataFolder & _
                My.Resources.str972
            myFile2 = myPath2 & fileName
            If System.IO.File.Exists(myFile2) = False Then
                MsgBox(My.Resources.str2340, MsgBoxStyle.Exclamation, My.Resources.str1620)
                myFile2 = ""
            End If
            myRtnStr = myFile2
        Catch ex As Exception
            MsgBox(My.Resources.str2028 & ex.Message, _
                MsgBoxStyle.Exclamation, My.Resources.str2080)
        End Try
        Return myRtnStr
    End Function

    ''' <summary>
    ''' Nothing happens when the box has no image. The shared default form instance is reused, so an
    ''' open viewer is refreshed instead of a second one being created.
    ''' </summary>
    Public Sub ShowBigPhoto(ByVal _Frm_CompanyLogo2, _
                           ByVal myImageBox)
        Dim Frm_EmptyImage As VALLERIA.Frm_ScreenPhotoShowBigImage
        Try
            If CType(myImageBox, PictureBox).Image IsNot Nothing Then
                Frm_EmptyImage = My.Forms.Frm_ScreenPhotoShowBigImage
                ' The same caller object is given as both parent form and parent object.
                Frm_EmptyImage.myParentForm = _Frm_CompanyLogo2
                Frm_EmptyImage.myParentObject = _Frm_CompanyLogo2
                Frm_EmptyImage.myPhotoImg = CType(myImageBox, PictureBox).Image
                If Frm_EmptyImage.Visible = False Then
                    Frm_EmptyImage.Show()
                Else
                    Frm_EmptyImage.ShowPhotoImg()
                End If
                ' Clearing the local reference does not close the form, which stays open through
                ' My.Forms.
                Frm_EmptyImage = Nothing
            End If
        Catch ex As Exception
            MsgBox(My.Resources.str2348 & _
                    ex.Message, _
                    MsgBoxStyle.Exclamation, My.Resources.str1620)
        End Try
    End Sub


    ''' <summary>
    ''' tableName is used as the photo file name under the app data photo folder. The user must
    ''' confirm before anything is deleted.
    ''' </summary>
    Public Sub DeletePhotoRecord(ByVal tableName, _
                              ByVal fieldsName, _
                              ByVal fieldsValue, _
                              ByVal fieldsRsValue, _
                              ByVal fieldsString, _
                              ByVal functionType, _
                              ByVal txtBoxName, _
                              ByVal objPictureBox, _
                              ByVal rsObjTop)
        Dim myConfirmMsg As String
        Dim myPhotoFileName As String
        Dim myPathname As String
        Dim rsObjRSTop
        Dim rsObjRecordset
        Try
            If IsNullOrEmptyValue(tableName) Or _
                    IsNullOrEmptyValue(functionType) Then
                MsgBox(My.Resources.str2351, _
                       MsgBoxStyle.Exclamation, _
                       My.Resources.str2352)
                Exit Sub
            End If

            myConfirmMsg = My.Resources.str2306
            If MsgBox(myConfirmMsg, _
                      MsgBoxStyle.Question Or _
                      MsgBoxStyle.YesNo Or _
                      MsgBoxStyle.Critical, _
                      My.Resources.str2353) = MsgBoxResult.No Then
                Exit Sub
            End If

            myPathname = gtLocalAppDataFolder & _
                My.Resources.str1185
            myPhotoFileName = myPathname & tableName
            ' If the file is missing, only a message is shown and the record update is skipped.
            ' The controls below are still cleared.
            If Not System.IO.File.Exists(myPhotoFileName) Then
                MsgBox(My.Resources.str976, _
                       MsgBoxStyle.Exclamation, _
                       My.Resources.str1620)
            Else
                System.IO.File.Delete(myPhotoFileName)
                ' The record update runs only after the file has been deleted, so a failed delete
                ' throws first and leaves the record as it was.
                valmenex_830Task.Update(fieldsName, _
                                          fieldsValue, _
                                          fieldsRsValue, _
                                          fieldsString, _
                                          functionType)
                MsgBox(My.Resources.str2354, _
                       MsgBoxStyle.Exclamation, _
                       My.Resources.str2355)
            End If

            ' rsObjTop is driven by name through CallByName. One property is set to "", a member
            ' is read, and two methods are called on it, all named by resource strings.
            rsObjRSTop = rsObjTop
            CType(txtBoxName, TextBox).Text = ""
            CType(objPictureBox, PictureBox).ImageLocation = ""
            CallByName(rsObjRSTop, My.Resources.str2356, CallType.Let, "")
            rsObjRecordset = CallByName(rsObjRSTop, My.Resources.str2357, CallType.Get)
            CallByName(rsObjRecordset, My.Resources.str2358, CallType.Method)
            CallByName(rsObjRecordset, My.Resources.str2359, CallType.Method)
            rsObjRecordset = Nothing
            rsObjRSTop = Nothing
        Catch ex As Exception
            MsgBox(My.Resources.str20 & _
                     ex.Message, MsgBoxStyle.Exclamation, _
                                My.Resources.str1620)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up a delimited value, keeps the entry at RowsColumn, and deletes that file under the
    ''' photo folder. An empty field name, an empty lookup or a missing file ends the call with no
    ''' message.
    ''' </summary>
    Public Sub DeletePhotoFile(ByVal tableName As Object, _
                          ByVal fieldName1 As Object, _
                          ByVal fieldValue2 As Object, _
                          ByVal fieldName As Object, _
                          ByVal RowsColumn As Integer)

        Dim mySplitList() As String
        Dim myFile2 As String, myPath2 As String, myRtnStr As String, myLine1 As String
        Try
            If IsNullOrEmptyValue(fieldName) Then Exit Sub

            myRtnStr = valmenex_830Task.GetInfo(tableName, _
                                            fieldName1, _
                                            fieldValue2, _
                                            fieldName)
            If IsNullOrEmptyValue(myRtnStr) Then Exit Sub

            mySplitList = Split(myRtnStr, My.Resources.str219)
            ' A RowsColumn past the last split entry throws IndexOutOfRangeException, which the
            ' Catch reports.
            myLine1 = mySplitList(RowsColumn)

            myPath2 = gtLocalAppDataFolder & _
                My.Resources.str1185
            myFile2 = myPath2 & myLine1
            If Not System.IO.File.Exists(myFile2) Then Exit Sub

            System.IO.File.Delete(myFile2)
        Catch ex As Exception
            MsgBox(My.Resources.str2037 & ex.Message, _
                MsgBoxStyle.Exclamation, My.Resources.str1620)
        End Try
    End Sub

End Module
End Namespace
