' Loads one House record, chosen by MyUniqueNumber, into the edit form's controls. It first checks
' with DataProvider.In_Db that the record exists, and closes the form if it does not. It then
' fetches one pipe-delimited text with DataProvider.GetInfo and copies each split position into a
' control. MyUniqueNumber must be set before LoadRecord runs. vMyUnique and LastMemberName keep
' values from the loaded record for later use by the form.
Imports VALLERIA.ModPublic
Imports VALLERIA.Frm_House_Main
Imports System.Data.OleDb
Imports VALLERIA.My

Partial Public Class Frm_House_Edit
    Inherits System.Windows.Forms.Form

    Dim MyUniqueNumber As String
    Dim vMyUnique As String
    Dim LastMemberName As String

    Private Sub LoadRecord()
        Try

            Dim result As Boolean
            Dim Arr() As Object
            Dim RecordText As String
            Dim TurtoPath As String

            ' result is True when no House row has this Unique_Number.
            result = Not DataProvider.In_Db("House", "Unique_Number", MyUniqueNumber)

            If result = True Then
                MsgBox("رکوردی با این شماره یافت نشد", MsgBoxStyle.Exclamation, "توجه")
                Close()
                Exit Sub
            End If

            RecordText = DataProvider.GetInfo("House", "RecipientPhoto", "Unique_Number", MyUniqueNumber)
            ' A limit of -1 keeps every field, and the code reads indexes up to 23, so the text
            ' needs at least 24 fields; fewer raise an exception that the Catch below reports.
            Arr = Split(RecordText, "|", -1, CompareMethod.Binary)

            With Me
                ' A field that is not a valid date falls back to today with the checkbox cleared,
                ' so the checkbox records whether a date was stored.
                result = IsDate(Arr(6))
                If result = True Then
                    .DTPRecipientrBirthday.Value = Arr(6)
                    .chbRecipientBirthday.Checked = True
                Else
                    .DTPRecipientrBirthday.Value = Today
                    .chbRecipientBirthday.Checked = False
                End If

                result = IsDate(Arr(7))
                If result = True Then
                    .DTPAttachmentDate.Value = Arr(7)
                    .chbAttachmentDate.Checked = True
                Else
                    .DTPAttachmentDate.Value = Today
                    .chbAttachmentDate.Checked = False
                End If

                .mtbRecipientTel.Text = FUN_Convert_Text(Arr(14), 4)
                .mtbRecipientCellNumber.Text = FUN_Convert_Text(Arr(15), 4)
                .txtRecipientFather.Text = Arr(4)
                .txtRecipientFamily.Text = Arr(3)
                .txtRecipientName.Text = Arr(2)
                .txtUniqueCode.Text = Arr(1)
                vMyUnique = Arr(1)
                ' Field 5 is passed to MemberData.Get_Member_Name, and the returned name is kept
                ' in LastMemberName as well as shown.
                LastMemberName = MemberData.Get_Member_Name(Arr(5))
                .txtMemberName.Text = LastMemberName
                .TextBox1.Text = Arr(10)
                .txtIssuePlace.Text = Arr(12)
                .txtIdNumber.Text = Arr(11)
                .mtbConstructorCellNumber.Text = FUN_Convert_Text(Arr(16), 4)
                .txtNationalCode.Text = Arr(8)
                .txtRecipientPlace.Text = Arr(9)
                .mtbRecipientPhone.Text = FUN_Convert_Text(Arr(13), 4)
                .rtbHouseAddress.Text = Arr(18)

                ' Arr(17) is converted to Boolean for the comparison; for example, the text "True"
                ' leaves rdRecipient unchecked, and text that cannot convert throws into the
                ' Catch.
                result = Arr(17) = True
                If result = True Then
                    rdRecipient.Checked = False
                Else
                    rdRecipient.Checked = True
                End If

                txtConstructorName.Text = Arr(19)
                mtbConstructorTel.Text = Arr(20)
                mtbVoucherNumber.Text = Arr(21)
                txtVoucherDescription.Text = Arr(22)
                txtSearch.Text = ""
                ' Field 23 is kept unchanged in voucherRelativePath, while the image location uses
                ' its FUN_Reserve_Word result.
                voucherRelativePath = Arr(23)
                TurtoPath = FUN_Reserve_Word(CStr(Arr(23)))
                PictureBox1.ImageLocation = TurtoPath
            End With

        Catch ex As Exception
            MsgBox("خطا رخ داده است" & ex.Message, MsgBoxStyle.Exclamation, "توجه")
        End Try

    End Sub
End Class
