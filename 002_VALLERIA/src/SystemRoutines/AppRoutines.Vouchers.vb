' Manages voucher and photo image files stored under the application's Vouchers folder.
' CopyVoucherImageFile copies a chosen file into a subfolder picked by the record number's prefix
' and returns its path relative to Vouchers, starting with "/". GetVoucherAbsolutePath,
' DeleteVoucherImage and DeleteVoucherListFile rebuild the full path by appending such a relative
' path to AppPath & "/Vouchers". PickVoucherImage and ShowVoucherFullScreen only work with the
' form controls, and every routine reports exceptions in a message box instead of rethrowing.
Imports VALLERIA
Imports System.IO
Imports System.Management
Namespace Global.SystemRoutines
Partial Module AppRoutines

#Region "Pictures Copy Else [Copy] -- Edit2011-10-29"

    ''' <summary>
    ''' Returns "" when either argument is blank, when the source file is missing, or when any step
    ''' throws. Otherwise it returns the stored file's path relative to Vouchers. For example, De_No
    ''' "POI_0012" and a date of 2011-10-29 give "/Payos/POI_0012_20111029_&lt;encoded
    ''' extension&gt;.rar".
    ''' </summary>
    Public Function CopyVoucherImageFile(ByVal sr As Object, ByVal De_No As Object, ByVal Dte As Date) As String
        Dim My_New_S, My_New_OK_s As String, Root_S, Root_D As String
        Dim My_Dest_File, My_Prefix As String
        Dim My_Current_File_Name_Ext As String = ""
        Try
            Dim My_Split_Str As String = CType(sr, String)
            Dim I1, I2 As Boolean
            ' Like "" matches only the empty string, so these flags are true just for blank values
            ' after trimming.
            I1 = Trim(My_Split_Str) Like ""
            I2 = Trim(De_No) Like ""
            If I1 Or I2 Then

            Else
                '检查原文件是否存在
                If Not File.Exists(My_Split_Str) Then

                Else
                    '取文件扩展名
                    My_New_S = StrReverse(My_Split_Str)
                    ' Takes the text after the last dot, with the dot left out. For
                    ' "C:\a\photo.jpg" the reversed string is "gpj.otohp\a\:C", InStr finds 4, Mid
                    ' keeps "gpj", and reversing that gives "jpg". With no dot, InStr returns 0
                    ' and the negative length makes Mid throw, which the Catch handles.
                    My_New_S = Mid(My_New_S, 1, InStr(My_New_S, ".") - 1)
                    My_New_S = StrReverse(My_New_S)

                    '重新生成
                    My_New_OK_s = CStr(De_No) & "_" & Format(Dte, "yyyyMMdd") & "_" & SharedValues.SharedGlobals.NnErSxusfTa.My_Encode(My_New_S)

                    '目的文件
                    Root_S = GlobalDefinitions.AppPath & "/Vouchers"

                    '必须保证这个目录存在
                    If Not Directory.Exists(Root_S) Then
                        Directory.CreateDirectory(Root_S)
                    End If

                    Root_D = Root_S
                    ' The first four characters of the record number pick the subfolder. Any
                    ' prefix not listed, including a number shorter than four characters, falls
                    ' through to Synts.
                    My_Prefix = Left(CStr(De_No), 4)
                    If My_Prefix = "POI_" Then
                        Root_D = Root_D & "/Payos"
                    ElseIf My_Prefix = "ICI_" Then
                        Root_D = Root_D & "/Incos"
                    ElseIf My_Prefix = "BWI_" Then
                        Root_D = Root_D & "/Bwdis"
                    ElseIf My_Prefix = "MII_" Then
                        Root_D = Root_D & "/Metes"
                    Else
                        Root_D = Root_D & "/Synts"
                    End If

                    '处理目录问题
                    If Not Directory.Exists(Root_D) Then
                        Directory.CreateDirectory(Root_D)
                    End If

                    ' Every stored copy gets the .rar extension, whatever its real type. The
                    ' original extension survives only in its encoded form inside the name.
                    My_Dest_File = Root_D & "/" & My_New_OK_s & ".rar"
                    '判断存在问题
                    If File.Exists(My_Dest_File) Then
                        File.Delete(My_Dest_File)
                    End If

                    File.Copy(My_Split_Str, My_Dest_File, True)
                    ' Removing the Root_S part leaves "/Subfolder/name.rar". This is the form the
                    ' path-building routines below expect, since they concatenate it directly
                    ' after "/Vouchers".
                    My_Current_File_Name_Ext = Replace(My_Dest_File, Root_S, "")
                End If
            End If
        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
        Return My_Current_File_Name_Ext
    End Function

#End Region

    '选择签定合同的图片 
    Public Sub PickVoucherImage(ByVal o_OpenFileDailog As Object, ByVal o_Txt As Object, ByVal o_PictureBox As Object)
        Dim File_Str As String

        Dim MyFlTime As System.IO.FileInfo

        Dim my_size1 As Double
        Try
            ' Unregistered products are stopped here before the dialog opens.
            Dim B_ok As Boolean = Not SharedValues.SharedGlobals.aQarSeMxhTS.Product_Is_Registration()

            If B_ok Then
                MsgBox("亲！要继续使用高级功能，请您升级注册本产品，再继续使用哦~！~", MsgBoxStyle.Exclamation, "持家系统提示")
                Exit Sub
            End If

            With CType(o_OpenFileDailog, OpenFileDialog)
                .Filter = "图像文件|*.png;*.jpg;*.jpeg;*.gif;*.bmp|" & _
                          "png文件(*.png)|*.png|" & _
                          "JPG文件(*.jpg)|*.jpg|" & _
                          "JPEG文件(*.jpeg)|*.jpeg|" & _
                          "GIF文件(*.gif)|*.gif|" & _
                          "bmp文件(*.bmp)|*.bmp"
                .FileName = "" '不默认显示图片名
                .Title = "选择图像文件"
                '获取对话框中选中文件的完整文件名
                If .ShowDialog = DialogResult.OK Then
                    File_Str = .FileName
                Else
                    Exit Sub '避免异常提前结束
                End If
            End With

            B_ok = Trim(File_Str) Like ""
            If B_ok Then
                Exit Sub
            End If
            '检查你的文件大小是不是在 5M 以内 
            MyFlTime = New System.IO.FileInfo(File_Str)
            ' The size is in megabytes rounded to two places, so the limit is applied after
            ' rounding. A 5.004 MB file rounds to 5.00 and is accepted, while 5.006 MB rounds to
            ' 5.01 and is rejected.
            my_size1 = Math.Round(MyFlTime.Length / 1024 / 1024, 2)

            If my_size1 > 5 Then
                MsgBox("选择的文件大小不能超过5M哦，请重新选择！", MsgBoxStyle.Exclamation, "持家系统提示")
                Exit Sub
            End If

            CType(o_Txt, TextBox).Text = File_Str
            ' Setting ImageLocation makes the PictureBox load the image from that path. The
            ' TextBox keeps the source path, which later can be passed to CopyVoucherImageFile.
            CType(o_PictureBox, PictureBox).ImageLocation = File_Str
        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub

    ''' <summary>
    ''' Returns "" for an empty argument, for a missing file (after warning the user), or after an
    ''' exception. Otherwise it returns the full path. The argument is expected to be a relative
    ''' path from CopyVoucherImageFile, which supplies the leading "/".
    ''' </summary>
    Public Function GetVoucherAbsolutePath(ByVal sr As Object) As Object
        Dim Fel, Path As String
        Dim My_get_Str As Object = ""
        Try
            Dim B_ok As Boolean = sr Like ""
            If B_ok Then

            Else
                Path = GlobalDefinitions.AppPath & "/Vouchers"
                Fel = Path & CStr(sr)
                B_ok = Not File.Exists(Fel)

                If B_ok Then
                    MsgBox("凭证或照片图像文件可能已经丢失了，请修改！", MsgBoxStyle.Exclamation, "持家系统提示")
                    Fel = ""
                End If
                My_get_Str = Fel
            End If
        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
        Return My_get_Str
    End Function

    Public Sub ShowVoucherFullScreen(ByVal o_Form_Object As Object, ByVal o_PictureBox As Object)
        Dim MyFrm As VALLERIA.Frm_ScreenPhotoShowBigImage
        Try
            ' Works only when the PictureBox already holds a loaded image and silently does
            ' nothing otherwise.
            Dim My_image_okok As Boolean = Not (CType(o_PictureBox, PictureBox).Image Is Nothing)
            If My_image_okok = True Then
                '修改全屏功能
                MyFrm = My.Forms.Frm_ScreenPhotoShowBigImage
                With MyFrm
                    .myParentForm = CType(o_Form_Object, Form)
                    .myParentObject = o_Form_Object
                    .myPhotoImg = CType(o_PictureBox, PictureBox).Image
                End With

                ' An already open window is told to redisplay the new image, because Show alone
                ' would not refresh it.
                If MyFrm.Visible = True Then
                    MyFrm.ShowPhotoImg()
                Else
                    MyFrm.Show()
                End If
                ' This only drops the local reference, and the default instance stays alive.
                MyFrm = Nothing
            End If
        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub

    Public Sub DeleteVoucherImage(ByVal o_Dele_Mon_Rels As Object, ByVal o_Numbr As Object, _
    ByVal o_GuestAccount As Object, ByVal o_FId As Object, ByVal o_EType As Object, ByVal o_Locus As Object, _
                           ByVal o_TextBoxVoucherImageFile As Object, ByVal o_PictureBox As Object, _
                           ByVal o_myDatagridview As Object)

        Dim Rels, MyVoucherAbsolutelyPathFile, My_File_Path As String
        Dim R As Object

        Try
            ' Both the stored relative path and o_Locus must be non-empty before the user is even
            ' asked to confirm.
            Dim B_Str As Boolean = o_Dele_Mon_Rels Like "" Or o_Locus Like ""
            If B_Str Then
                MsgBox("没有任何图像文件或记录不存在，无法完成删除！", MsgBoxStyle.Exclamation, "持家系统提示")
            Else
                Rels = "您确定真的要删除凭证或照片图像文件么？"
                B_Str = MsgBox(Rels, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "持家系统提示") = MsgBoxResult.No
                If B_Str = True Then
                    Exit Sub
                End If

                My_File_Path = GlobalDefinitions.AppPath & "/Vouchers"
                MyVoucherAbsolutelyPathFile = My_File_Path & CStr(o_Dele_Mon_Rels)
                B_Str = Not File.Exists(MyVoucherAbsolutelyPathFile)

                ' The record Update runs whether the file existed and was deleted or was already
                ' missing. The controls below are cleared in both cases.
                If B_Str Then
                    GlobalDefinitions.DatabaseLink.Update(o_Numbr, o_GuestAccount, o_FId, o_EType, o_Locus)
                    MsgBox("凭证或照片图像文件可能已经丢失了，删除成功！", MsgBoxStyle.Exclamation, "持家系统提示")
                Else
                    '直接删除文件
                    File.Delete(MyVoucherAbsolutelyPathFile)
                    GlobalDefinitions.DatabaseLink.Update(o_Numbr, o_GuestAccount, o_FId, o_EType, o_Locus)
                    MsgBox("凭证或照片图像文件删除成功！", MsgBoxStyle.Exclamation, "持家系统提示")
                End If

                '获取控件引用-属性处理
                R = o_myDatagridview
                CType(o_TextBoxVoucherImageFile, TextBox).Text = "" '文本框清空
                CType(o_PictureBox, PictureBox).ImageLocation = "" '清空路径
                ' R is typed Object, so this assignment and the parent-form calls are resolved
                ' late at run time. The grid must expose these members.
                R.voucherRelativePath = ""
                With R.My_Parent_Form
                    ' Reloading after the update makes the grid show the record without its image.
                    .GetDataFromDb()
                    .DataViewTable()
                End With
                R = Nothing
            End If
        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub

    Public Sub DeleteVoucherListFile(ByVal o_Ne_Mon_Rels As Object, ByVal o_No As Object, ByVal o_Type As Object, _
                           ByVal o_Ty As Object, ByVal my_img_no As Integer)

        Const Phosh_Events As String = "|" '换行标识分隔
        Dim My_File_Path_Ok, My_File_Path_Ok3 As String

        Dim strImagePath() As String

        Dim SF, FCS As String

        Try
            Dim K_Str As Boolean = o_Ty Like ""
            If K_Str Then

            Else
                ' The returned text holds several relative paths joined by "|". A blank result
                ' means there is nothing to delete.
                SF = GlobalDefinitions.DatabaseLink.GetInfo(o_Ne_Mon_Rels, o_No, o_Type, o_Ty)
                K_Str = SF Like ""

                '先处理删除动作
                If K_Str Then

                Else
                    strImagePath = Split(SF, Phosh_Events)
                    ' my_img_no is a zero-based index into the split list. For
                    ' "/Payos/a.rar|/Payos/b.rar" and index 1 it picks "/Payos/b.rar". An index
                    ' past the end throws and lands in the Catch.
                    FCS = strImagePath(my_img_no)

                    My_File_Path_Ok3 = GlobalDefinitions.AppPath & "/Vouchers"
                    My_File_Path_Ok = My_File_Path_Ok3 & FCS
                    ' A file that is already gone is skipped silently. Only the file is removed,
                    ' and the stored list text is left as it was.
                    If File.Exists(My_File_Path_Ok) Then
                        File.Delete(My_File_Path_Ok)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub

End Module
End Namespace
