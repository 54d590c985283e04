Partial Public Class Frm_Bank_Card_Edit
    Inherits System.Windows.Forms.Form

    Private tWjy2qk0Fa As String

    Private o5JyvLTxoV As String

    Private Sub OENrP7wp1M()
        '清空用于编辑的控件
        j5bML5MfI1P.Text = ""
        XqdMLt4CGeP.Value = Today
        ' While this box is checked, the attachment text, picture and voucher path carry over to
        ' the next entry.
        If Not MYWMbWYlV59.Checked Then
            gU1ML3S919Q.Text = ""
            B7LMbEFo6bs.ImageLocation = ""
            voucherRelativePath = ""
        End If
    End Sub

    Private Sub Sy9rs9d9wt()
        Try

            PaCrbBhaZM()

            Dim RowNotExists As Boolean = Not ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(tWjy2qk0Fa)

            ' A False result means editing the stored record. The date and first text box are
            ' locked, the carry-over box is hidden, and the record is loaded.
            If RowNotExists Then
                Text = "修改银行卡"
                XqdMLt4CGeP.Enabled = False
                j5bML5MfI1P.ReadOnly = True
                Bk1MDngp6s6.Enabled = False
                y2ZMDcXUBsf.Enabled = False
                ofkMbmKGrG0.Enabled = True
                MYWMbWYlV59.Checked = False
                MYWMbWYlV59.Visible = False
                pLZMbDNYvDa.Visible = True
                AcceptButton = MX7MD2XUV6y

                dS7rAFV6OP()

            Else
                With Me
                    .Text = "新增银行卡"
                    .SRTMLWreNt0.Text = ""
                    .j5bML5MfI1P.Text = ""
                    .m2QMLn5EyBx.Text = ""
                    .aySMLLxQeHD.Text = ""
                    .AAKMbB4rcsn.Text = ""
                    .Hd5MbGIhc6K.Text = ""
                    .tOgMbMiGwii.Text = ""
                    .KmrMb9jWZZr.Text = ""
                    .UDIML017wLo.Text = ""
                    .XqdMLt4CGeP.Value = Today
                    .PUoMLVd2QUV.Text = ""
                    .J5xML2bH97p.Checked = False
                    .xsAMLg1WA0Z.Text = ""
                    .SFuML8uWTJj.Text = ""
                    .pdcMLeELVtM.Text = ""
                    .tloMLI2VGtr.Text = ""
                    .XqdMLt4CGeP.Enabled = True
                    .j5bML5MfI1P.ReadOnly = False
                    .gU1ML3S919Q.Text = ""
                    .B7LMbEFo6bs.ImageLocation = ""
                    voucherRelativePath = ""
                    .MYWMbWYlV59.Checked = False
                    .MYWMbWYlV59.Visible = True
                    .pLZMbDNYvDa.Visible = False
                    .Bk1MDngp6s6.Enabled = True
                    .y2ZMDcXUBsf.Enabled = True
                    .ofkMbmKGrG0.Enabled = False
                    .AcceptButton = .Bk1MDngp6s6
                End With
            End If

            AyHMLXBC5md.SelectTab(0)
        Catch ex As Exception
            MsgBox("FormShowError" & ex.Message, MsgBoxStyle.Exclamation, "Information")
        End Try
    End Sub

    Private Sub dS7rAFV6OP()
        Try
            Dim flag As Boolean = Not cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.Xh7x33ytf63.In_Db(TableBank, KeyBank, tWjy2qk0Fa)

            Dim infoStr As String
            Dim infoArr() As Object

            ' A missing row warns and closes the form instead of showing empty fields.
            If flag Then
                MsgBox("Message", MsgBoxStyle.Exclamation, "Title")
                Close()
            Else
                Dim Relative_Path As String

                infoStr = cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.Xh7x33ytf63.GetInfo(TableBank, KeyBank, FieldsBank, tWjy2qk0Fa)

                ' The record is split on commas, so a comma inside any value shifts every later
                ' index. Fewer than 18 parts throws, and the handler below reports it. Index 0 is
                ' not used here.
                infoArr = Split(infoStr, "|")

                ' Field 5 is converted to a date. Text that cannot be read as one throws before
                ' any other field is filled.
                XqdMLt4CGeP.Value = infoArr(5)
                j5bML5MfI1P.Text = infoArr(1)
                m2QMLn5EyBx.Text = infoArr(2)
                aySMLLxQeHD.Text = infoArr(3)
                SRTMLWreNt0.Text = infoArr(4)
                AAKMbB4rcsn.Text = infoArr(7)
                UDIML017wLo.Text = infoArr(8)
                tOgMbMiGwii.Text = infoArr(9)
                KmrMb9jWZZr.Text = infoArr(10)

                '显示成员姓名
                o5JyvLTxoV = cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.rnox3IosEMD.Get_Member_Name(infoArr(6))
                Hd5MbGIhc6K.Text = o5JyvLTxoV

                PUoMLVd2QUV.Text = infoArr(12)

                ' The checkbox shows the opposite of field 11, so a stored True leaves it
                ' unchecked. A value that cannot convert to Boolean throws and stops the load.
                flag = infoArr(11) = True
                If flag Then
                    J5xML2bH97p.Checked = False
                Else
                    J5xML2bH97p.Checked = True
                End If

                xsAMLg1WA0Z.Text = infoArr(13)
                SFuML8uWTJj.Text = infoArr(14)
                pdcMLeELVtM.Text = infoArr(15)
                tloMLI2VGtr.Text = infoArr(16)
                gU1ML3S919Q.Text = ""

                '管理附件
                voucherRelativePath = infoArr(17)

                Relative_Path = ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.qR9xHMZQWao(infoArr(17))

                '管理图片
                B7LMbEFo6bs.ImageLocation = Relative_Path

            End If
        Catch ex As Exception
            MsgBox("CurDataShowError" & ex.Message, MsgBoxStyle.Exclamation, "Information")
        End Try
    End Sub

End Class
