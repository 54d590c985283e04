' Lets the user reuse a saved folder or pick one, checks that it holds a suitable number of
' pictures, and loads those pictures into tmpImgData. getImgData first offers the folder path read
' through Sql_Date, then falls back to a folder dialog. Every failed check jumps back to the
' dialog through GoTo SelectPath, so the user is asked again until a folder passes or the dialog
' is cancelled. A folder passes only with 1 to 80 listed files, of which 11 to 50 have an
' extension found in Frm_ScreenAlbumManagement.tmpImgExtData. On confirmation the path is saved,
' the pictures are loaded and the function returns True, while cancels and caught exceptions
' return False.
Partial Public Class Frm_ScreenPhotoBoardTree
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the images loaded from the chosen folder, in file-list order, once getImgData has
    ''' succeeded.
    ''' </summary>
    Private tmpImgData() As Bitmap

    '获取整理好的数据
    Public Function getImgData() As Boolean
        Try
            ' Set first so that every Exit Function and caught exception returns False; only the
            ' end of a full run sets True.
            getImgData = False
            Dim tmpAlbumName As String = ""
            Dim tmpFolderDlg As FolderBrowserDialog
            Dim strKey As String
            Dim strSizeNumber As String
            Dim tmpArr() As Object
            Dim tmpFileList As Object
            Dim count As Integer
            Dim imgCount As Integer
            Dim strExt1 As Object
            Dim strExt2 As Object
            Dim idx1 As Integer
            Dim idx2 As Integer
            Dim newNumber As String
            Dim tmpBitmaps() As Bitmap
            Dim j As Integer

            '读取已保存的文件夹路径
            strKey = ""
            strSizeNumber = Sql_Date.GetInfo("AlbumInfo", "FileName", "Value", strKey)
            If Not String.IsNullOrEmpty(strSizeNumber) Then
                tmpArr = Split(strSizeNumber, "")
                ' The second element of the saved entry is taken as the previously used folder
                ' path.
                tmpAlbumName = CStr(tmpArr(1))
            End If
            If Not String.IsNullOrEmpty(tmpAlbumName) Then
                ' Answering Yes skips the dialog and validates the saved path directly; No falls
                ' through to the folder picker.
                If MsgBox("", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "提示！") = MsgBoxResult.Yes Then
                    GoTo CheckPath
                End If
            End If

SelectPath:
            tmpFolderDlg = GetPath() '选择文件夹路径
            If Not tmpFolderDlg.ShowDialog() = DialogResult.OK Then
                Exit Function
            End If
            tmpAlbumName = tmpFolderDlg.SelectedPath
            tmpFolderDlg = Nothing

CheckPath:
            If String.IsNullOrEmpty(tmpAlbumName) Then
                MsgBox("", MsgBoxStyle.Exclamation, "提示！")
                GoTo SelectPath
            End If
            '判断文件夹是否存在
            If Not IO.Directory.Exists(tmpAlbumName) Then
                MsgBox("", MsgBoxStyle.Exclamation, "提示！")
                GoTo SelectPath
            End If
            '获取图片数据
            tmpFileList = myFile.getStrFileList(tmpAlbumName)
            '判断数组
            If Not IsArray(tmpFileList) Then
                MsgBox("数据获取失败！", MsgBoxStyle.Exclamation, "提示！")
                GoTo SelectPath
            End If
            '文件总个数
            count = UBound(tmpFileList)
            If count <= 0 Then
                MsgBox("", MsgBoxStyle.Exclamation, "提示！")
                GoTo SelectPath
            End If
            If count > 80 Then
                MsgBox("" & count & "", MsgBoxStyle.Exclamation, "提示！")
                GoTo SelectPath
            End If

            '统计图片的数量
            imgCount = 0
            For i As Integer = 1 To count
                ' Field 9 of each entry is lowercased and looked up among the known picture
                ' extensions, and entries that do not match are not counted.
                strExt1 = tmpFileList(i)(9)
                strExt1 = Replace(strExt1, "", "")
                idx1 = Array.IndexOf(Frm_ScreenAlbumManagement.tmpImgExtData, LCase(strExt1))
                If idx1 >= 0 Then
                    imgCount += 1
                End If
            Next
            If imgCount < 11 Then
                MsgBox("" & imgCount & "", MsgBoxStyle.Exclamation, "提示！")
                GoTo SelectPath
            End If
            If imgCount > 50 Then
                MsgBox("图片的数量已达到" & imgCount & "个，不能再继续添加！", MsgBoxStyle.Exclamation, "提示！")
                GoTo SelectPath
            End If
            ' Shows the file and picture counts; answering No returns False without saving
            ' anything.
            If MsgBox("" & count & "" & imgCount & "", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "提示！") = MsgBoxResult.No Then
                Exit Function
            End If

            '保存文件夹路径
            strKey = ""
            newNumber = strKey & ""
            newNumber = newNumber & tmpAlbumName & ""
            ' Saving happens before loading, so the path stays stored even if loading the images
            ' later fails.
            Sql_Date.Save_Data("AlbumInfo", "FileName", "FileFullPath", newNumber, strKey, "photoInfo", "", False)
            Frm_ScreenAlbumManagement.getImgBianData()

            '读取图片
            tmpBitmaps = New Bitmap(count - 1) {}
            j = 0
            Try
                For k As Integer = 1 To count
                    strExt2 = tmpFileList(k)(9)
                    strExt2 = Replace(strExt2, "", "")
                    idx2 = Array.IndexOf(Frm_ScreenAlbumManagement.tmpImgExtData, LCase(strExt2))
                    If idx2 = -1 Then Continue For
                    ' Field 8 of the entry is used as the path of the image to load.
                    tmpBitmaps(j) = Image.FromFile(tmpFileList(k)(8))
                    j += 1
                Next
            Catch
                For Each loadedImg As Bitmap In tmpBitmaps
                    If loadedImg IsNot Nothing Then loadedImg.Dispose()
                Next
                Throw
            End Try
            ' Turns the loaded count into an upper bound: 12 loaded images give j = 11 and a
            ' 12-slot array, copied from the front of tmpBitmaps.
            If j > 0 Then
                j -= 1
            End If
            tmpImgData = New Bitmap(j) {}
            For x As Integer = 0 To UBound(tmpImgData)
                tmpImgData(x) = tmpBitmaps(x)
            Next

            getImgData = True
            Mod_Public.ClearMemory()
        Catch ex As Exception
            MsgBox("获取图片数据出错！" & ex.Message, MsgBoxStyle.Exclamation, "提示！")
        End Try
    End Function

End Class
