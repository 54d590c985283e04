' Validates the family member form's inputs in a fixed order, asks the user to confirm, then
' writes the record through Family_Member_Data as one joined value string. Each failed check shows
' a message, moves focus to the offending control and exits. A lunar birth date is first passed
' through Lunar_Converter.ConvertToGongli. An optional voucher file is copied once the record's ID
' is known. After the save, After_Save runs, and two members of My_Parent_Form are called when
' isOpenedFromMainMgr is set.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports ADODB
Imports System.IO
Imports System.Security.Cryptography
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Management

Partial Public Class Frm_Family_Member_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An empty value marks a new record: it selects the confirmation text and causes Get_New_Id to
    ''' be called. A non-empty value is reused as the saved record's ID.
    ''' </summary>
    Public Member_Id$

    ''' <summary>
    ''' These hold the code and ID card number as loaded, so that unchanged values are not reported
    ''' as duplicates of the record itself.
    ''' </summary>
    Dim Old_Member_Code As String
    Dim Old_Id_Card_No As String

    Dim Encode_Secret As Boolean


    ''' <summary>
    ''' Returns True only once Save_Data has been reached. Every validation failure, and a No at the
    ''' confirmation, leaves the initial False.
    ''' </summary>
    Private Function Save_Current_Data() As Boolean

        Dim Field_Values As String = ""
        Dim Birth_Hour
        Dim Is_Leap_Month As Boolean
        Dim Confirm_Message As String
        Dim Secret_Note, New_Member_Id, Secret_Value, Member_Code, Member_Name, Voucher_File, Id_Card_No, Relation, Birth_Date, Birth_Time, Remark
        Dim Is_Hidden As Boolean
        Dim Is_Lunar As Boolean

        Save_Current_Data = False

        ' The values are copied into locals before Trim_Input_Fields runs below. Secret_Value is
        ' trimmed here directly.
        Member_Code = Get_Control_Value(txtMemberCode)
        Member_Name = Get_Control_Value(txtMemberName)
        Id_Card_No = Get_Control_Value(txtIdCard)
        Relation = cboRelation.Text
        Birth_Date = dtpBirthDate.Value
        Birth_Time = txtBirthTime.Text
        Remark = Get_Control_Value(txtRemark)
        Is_Hidden = chkHidden.Checked
        Is_Lunar = chkLunar.Checked
        Is_Leap_Month = chkLeapMonth.Checked
        Secret_Value = Trim(txtSecret.Text)
        Secret_Note = Get_Control_Value(txtSecretNote)
        Voucher_File = txtVoucherFile.Text

        Try

            ' Switches to the first tab before any check moves focus to a control.
            tabMain.SelectTab(0)

            Trim_Input_Fields()

            If Is_Empty_Value(Member_Code) Then
                MsgBox("Str_404452", vbExclamation, "Str_404474")
                txtMemberCode.Text = ""
                txtMemberCode.Focus()
                Exit Function
            End If

            ' Uniqueness is checked only when the code differs from Old_Member_Code, so re-saving a
            ' record with its own unchanged code does not fail.
            If Member_Code <> Old_Member_Code Then
                If Not Family_Member_Data.Check_Field_Value_Is_Unique("Str_404490", "Str_404518", Member_Code, "Str_404544", "Str_404562") Then
                    txtMemberCode.Text = ""
                    txtMemberCode.Focus()
                    Exit Function
                End If
            End If

            If Is_Empty_Value(Member_Name) Then
                MsgBox("Str_404578", vbExclamation, "Str_404600")
                txtMemberName.Text = ""
                txtMemberName.Focus()
                Exit Function
            End If

            ' An empty ID card number is neither validated nor checked for uniqueness. A non-empty
            ' one is checked for uniqueness only when it differs from Old_Id_Card_No.
            If Not Is_Empty_Value(Id_Card_No) Then
                If Not Validate_Id_Card() Then Exit Function
                If Id_Card_No <> Old_Id_Card_No Then
                    If Not Family_Member_Data.Check_Field_Value_Is_Unique("Str_404616", "Str_404644", Id_Card_No, "Str_404672", "Str_404696") Then
                        txtIdCard.Text = ""
                        txtIdCard.Focus()
                        Exit Function
                    End If
                End If
            End If

            If Is_Empty_Value(Relation) Then
                MsgBox("Str_404712", vbExclamation, "Str_404730")
                cboRelation.Text = ""
                ' Opens the list so the user can choose a relation right away.
                cboRelation.DroppedDown = True
                cboRelation.Focus()
                Exit Function
            End If

            If Is_Lunar Then
                ' The hour is read before conversion and added to the converted value afterwards.
                ' For example, a picker value of 1990-03-05 14:00 calls ConvertToGongli(1990, 3,
                ' 5, Is_Leap_Month, ...), and 14 hours are then added to the result.
                Birth_Hour = Hour(Birth_Date)
                Birth_Date = Lunar_Converter.ConvertToGongli(Year(Birth_Date), Month(Birth_Date), DateAndTime.Day(Birth_Date), Is_Leap_Month, Lunar_Option, True)
                ' A conversion result that is not a date stops the save before the confirmation
                ' prompt.
                If Not IsDate(Birth_Date) Then
                    MsgBox("Str_404746", vbExclamation, "Str_404784")
                    dtpBirthDate.Focus()
                    Exit Function
                End If
                Birth_Date = DateAdd(DateInterval.Hour, Birth_Hour, Birth_Date)
            End If

            If Not Validate_Other_Input() Then Exit Function

            If Not Is_Empty_Value(Voucher_File) Then
                ' Existence is checked before confirming. The file is copied only later, once the
                ' ID is known.
                If Not File.Exists(Voucher_File) Then
                    MsgBox("Str_404800", vbExclamation, "Str_404836")
                    Exit Function
                End If
            End If

            If Not Is_Empty_Value(Member_Id) Then
                Confirm_Message = "Str_404852"
            Else
                Confirm_Message = "Str_404870"
            End If
            If MsgBox(Confirm_Message, vbYesNo + vbQuestion, "Str_404894") = vbNo Then Exit Function

            ' An empty secret also clears its note. The values are encoded only when Encode_Secret is
            ' set; otherwise they are saved as entered.
            If Is_Empty_Value(Secret_Value) Then
                Secret_Note = ""
                Secret_Value = ""
            ElseIf Encode_Secret Then
                Secret_Note = Text_Coder.My_Encode(Secret_Note)
                Secret_Value = Text_Coder.Product_Reg_Encode(Secret_Value)
            End If

            With Family_Member_Data
                ' This is the same test that chose the confirmation text, so an edit keeps its ID
                ' and a new record gets a fresh one.
                If Not Is_Empty_Value(Member_Id) Then
                    New_Member_Id = Member_Id
                Else
                    New_Member_Id = .Get_New_Id()
                End If

                If Not Is_Empty_Value(Voucher_File) Then
                    ' Copy_Voucher_File receives the ID and today's date. The relative path it
                    ' returns becomes the last field.
                    voucherRelativePath = Copy_Voucher_File(Voucher_File, New_Member_Id, Today)
                End If

                ' The values are joined in a fixed order with separator constants between them.
                ' Save_Data receives only the joined string, so the order must not change.
                Field_Values = New_Member_Id & "Str_404910"
                Field_Values = Field_Values & Member_Code & "Str_404916"
                Field_Values = Field_Values & Member_Name & "Str_404922"
                Field_Values = Field_Values & Relation & "Str_404928"
                Field_Values = Field_Values & Format_Date_Text(Birth_Date, "Str_404934") & "Str_404976"
                Field_Values = Field_Values & Id_Card_No & "Str_404982"
                Field_Values = Field_Values & Secret_Value & "Str_404988"
                Field_Values = Field_Values & Secret_Note & "Str_404994"
                Field_Values = Field_Values & Remark & "Str_405000"
                ' Stores the inverse of the checkbox: a checked Hidden box writes False, and an
                ' unchecked one writes True.
                Field_Values = Field_Values & IIf(Is_Hidden, False, True) & "Str_405006"
                Field_Values = Field_Values & Current_User_Name & "Str_405012"
                Field_Values = Field_Values & Format_Date_Time(Now) & "Str_405018"
                Field_Values = Field_Values & Current_User_Name & "Str_405024"
                Field_Values = Field_Values & Format_Date_Time(Now) & "Str_405030"
                ' This is appended without a trailing separator, so it is the final field.
                Field_Values &= voucherRelativePath

                .Save_Data("Str_405036", "Str_405064", "Str_405086", Field_Values, New_Member_Id, "Str_405460", "Str_405476", True)
            End With

            ' The result is set before the follow-up calls run.
            Save_Current_Data = True

            After_Save()

            If isOpenedFromMainMgr Then
                With My_Parent_Form
                    .Member_405492()
                    .Member_405522()
                End With
            End If

        Catch ex As Exception
            ' Any exception from the checks, the save or the follow-up calls ends up here, and the
            ' function returns whatever result had been set so far.
            MsgBox("调整页面到第一个标签页的过程中，出错：" & vbCrLf & ex.Message, vbExclamation, "Str_405588")
            Exit Function
        End Try

    End Function

End Class
