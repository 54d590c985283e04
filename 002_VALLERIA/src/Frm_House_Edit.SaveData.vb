' Checks the house edit form's inputs one by one, asks the user to confirm, then joins every field
' into one delimited string and passes it to the shared g_HouseInfo object to insert or update a
' record. The record is an update when m_House_Id holds a value and an insert when it is empty.
' The first failed check refocuses the control at fault and leaves the function returning False.
' After a save, the form is cleared and, when opened from the main manager, the parent form is
' called back through late binding.
Imports System.IO

Partial Public Class Frm_House_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only once clsHouse.Save_Data has returned without throwing; every Exit Function
    ''' before that leaves the preset False.
    ''' </summary>
    Private Function Save_Data() As Boolean
        Dim sMsg As String = ""
        Dim i_IsAdd As Boolean = False
        Dim blnHasCheckDate As Boolean = False
        Save_Data = False

        Dim sMessage As String
        Try

            ' Selects the first tab before the checks below run and move focus to their controls.
            TabControl1.SelectTab(0)

            Dim dtRegisterDate As Object = Me.dtpRegisterDate.Value
            Dim dtCheckDate As Object = Me.dtpCheckDate.Value
            Dim sHouseNo As Object = Get_Control_Value(Me.txtHouseNo)
            Dim sHouseType As Object = Me.cboHouseType.Text
            Dim sHouseUse As Object = Get_Control_Value(Me.cboHouseUse)
            Dim sBuildingArea As Object = Get_Control_Value(Me.txtBuildingArea)
            Dim sUsableArea As Object = Get_Control_Value(Me.txtUsableArea)
            Dim sAddress As Object = Get_Control_Value(Me.txtAddress)
            Dim sMemberId As Object = Me.cboMemberId.Text
            Dim sStructure As Object = Get_Control_Value(Me.txtStructure)
            Dim sOrientation As Object = Get_Control_Value(Me.txtOrientation)
            Dim sFloor As Object = Get_Control_Value(Me.txtFloor)
            Dim sFloorCount As Object = Get_Control_Value(Me.txtFloorCount)
            Dim sPropertyRightNo As Object = Get_Control_Value(Me.txtPropertyRightNo)
            Dim sLandNo As Object = Get_Control_Value(Me.txtLandNo)
            Dim sPrice As Object = Get_Control_Value(Me.txtPrice)
            Dim sRemark As Object = Get_Control_Value(Me.txtRemark)
            Dim blnIsValid As Object = Me.chkIsValid.Checked

            ' The two check boxes decide later whether the register date and the check date are
            ' formatted into sMsg or replaced by fixed literals.
            i_IsAdd = Me.chkAddFamilyMember.Checked
            blnHasCheckDate = Me.chkHasCheckDate.Checked

            Dim sVoucherFile As Object = Me.txtVoucherFile.Text

            If Is_Empty_Value(sHouseNo) Then
                MsgBox("[492580]", MsgBoxStyle.Exclamation, "[492602]")
                Me.txtHouseNo.Text = ""
                Me.txtHouseNo.Focus()
                Exit Function
            ElseIf sHouseNo <> m_Old_HouseNo Then
                If Not g_HouseInfo.Check_Field_Value_Is_Unique("[492618]", "[492644]", CStr(sHouseNo), "[492668]", "[492690]") Then
                    Me.txtHouseNo.Text = ""
                    Me.txtHouseNo.Focus()
                    Exit Function
                End If
            End If

            If Is_Empty_Value(sHouseType) Then
                MsgBox("[492706]", MsgBoxStyle.Exclamation, "[492728]")
                Me.cboHouseType.Text = ""
                Me.cboHouseType.Focus()
                Me.cboHouseType.DroppedDown = True
                Exit Function
            End If

            If Is_Empty_Value(sMemberId) Then
                MsgBox("[492744]", MsgBoxStyle.Exclamation, "[492770]")
                Me.cboMemberId.Text = ""
                Me.cboMemberId.Focus()
                Me.cboMemberId.DroppedDown = True
                Exit Function
            ElseIf sMemberId <> m_Old_MemberId Then
                ' The helper gets the combo box itself, and no message is shown here, so any
                ' feedback on a disabled member is left to it.
                If Not g_MemberHelper.isFamilyMemberEnabled(Me.cboMemberId, CStr(sMemberId), "[492786]") Then
                    Exit Function
                End If
            End If

            If Is_Empty_Value(sPrice) Then
                MsgBox("[492802]", MsgBoxStyle.Exclamation, "[492824]")
                Me.txtPrice.Text = ""
                Me.txtPrice.Focus()
                Exit Function
            ElseIf Not Check_Number_Range(Me.txtPrice, 0, 10000000000000.0) Then
                Exit Function
            End If

            If Is_Empty_Value(sBuildingArea) Then
                MsgBox("[492840]", MsgBoxStyle.Exclamation, "[492862]")
                Me.txtBuildingArea.Text = ""
                Me.txtBuildingArea.Focus()
                Exit Function
            ElseIf Not Check_Number_Range(Me.txtBuildingArea, 0, 10000000000000.0) Then
                Exit Function
            End If

            If Is_Empty_Value(sUsableArea) Then
                MsgBox("[492878]", MsgBoxStyle.Exclamation, "[492900]")
                Me.txtUsableArea.Text = ""
                Me.txtUsableArea.Focus()
                Exit Function
            ElseIf Not Check_Number_Range(Me.txtUsableArea, 0, 10000000000000.0) Then
                Exit Function
            End If

            If Is_Empty_Value(sFloorCount) Then
                MsgBox("[492916]", MsgBoxStyle.Exclamation, "[492938]")
                Me.txtFloorCount.Text = ""
                Me.txtFloorCount.Focus()
                Exit Function
            ElseIf Not Check_Number_Range(Me.txtFloorCount, 0, 10000000000000.0) Then
                Exit Function
            End If

            ' Only a new record, with an empty m_House_Id, is tested for an existing record with
            ' the same type and number.
            If Is_Empty_Value(m_House_Id) Then
                If g_HouseInfo.Check_Record_Is_Overlap(sHouseType, sHouseNo) Then
                    Me.txtHouseNo.Text = ""
                    Me.txtHouseNo.Focus()
                    Exit Function
                End If
            End If

            ' The voucher path must exist on disk before the user is asked to confirm; the file is
            ' not copied until the record id is known.
            If Not Is_Empty_Value(sVoucherFile) Then
                If Not File.Exists(CStr(sVoucherFile)) Then
                    MsgBox("[492954]", MsgBoxStyle.Exclamation, "[492990]")
                    Exit Function
                End If
            End If

            If Not Is_Empty_Value(m_House_Id) Then
                sMessage = "[493006]"
            Else
                sMessage = "[493024]"
            End If

            If MsgBox(sMessage, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "[493048]") = MsgBoxResult.No Then
                Exit Function
            End If

            Dim clsHouse As clsHouseInfo = g_HouseInfo
            Dim objNewId As Object

            ' An update keeps the existing id, and an insert draws a new one first, because the
            ' voucher copy at 146 needs the id.
            If Not Is_Empty_Value(m_House_Id) Then
                objNewId = m_House_Id
            Else
                objNewId = clsHouse.Get_New_Id()
            End If

            If Not Is_Empty_Value(sVoucherFile) Then
                ' voucherRelativePath is a form field; when no voucher is chosen it keeps whatever
                ' it already held, and 183 still appends it.
                voucherRelativePath = Copy_Voucher_File(CStr(sVoucherFile), CStr(objNewId), CDate(dtRegisterDate))
            End If

            ' The order of the appends fixes each field's position in sMsg; moving or adding one
            ' shifts every field after it.
            sMsg = objNewId & "[493064]"
            sMsg &= sHouseNo & "[493070]"
            sMsg &= sHouseType & "[493076]"
            sMsg &= sAddress & "[493082]"
            sMsg &= sHouseUse & "[493088]"
            sMsg &= g_MemberHelper.Get_Member_Id(sMemberId) & "[493094]"

            If i_IsAdd Then
                sMsg = sMsg & Format_Date(CStr(dtRegisterDate), "[493100]") & "[493124]"
            Else
                sMsg &= "[493130]"
            End If

            If blnHasCheckDate Then
                sMsg = sMsg & Format_Date(CStr(dtCheckDate), "[493136]") & "[493160]"
            Else
                sMsg &= "[493166]"
            End If

            sMsg &= sPropertyRightNo & "[493172]"
            sMsg &= sLandNo & "[493178]"
            sMsg &= sStructure & "[493184]"
            sMsg &= sFloor & "[493190]"
            sMsg &= sOrientation & "[493196]"
            ' These IIf fallbacks to 0 are not reached while the checks above reject empty values.
            sMsg &= IIf(Is_Empty_Value(sPrice), 0, sPrice) & "[493202]"
            sMsg &= IIf(Is_Empty_Value(sBuildingArea), 0, sBuildingArea) & "[493208]"
            sMsg &= IIf(Is_Empty_Value(sUsableArea), 0, sUsableArea) & "[493214]"
            sMsg &= IIf(Is_Empty_Value(sFloorCount), 0, sFloorCount) & "[493220]"
            ' The checkbox is inverted: checked writes False and unchecked writes True.
            sMsg &= IIf(blnIsValid, False, True) & "[493226]"
            sMsg &= sRemark & "[493232]"
            ' The user name and time are appended twice, and Now is read separately each time, so
            ' the two stamps can differ slightly.
            sMsg = sMsg & g_UserName & "[493238]"
            sMsg = sMsg & Format_DateTime(Now) & "[493244]"
            sMsg = sMsg & g_UserName & "[493250]"
            sMsg = sMsg & Format_DateTime(Now) & "[493256]"
            sMsg &= voucherRelativePath

            clsHouse.Save_Data("[493262]", "[493288]", "[493308]", sMsg, CStr(objNewId), "[493954]", "[493970]", True)
            ' Only the local reference is released; g_HouseInfo still refers to the same object.
            clsHouse = Nothing

            Save_Data = True

            ' Clearing runs only after a successful save, readying the form for the next entry.
            Clear_Input()

            ' CallByName resolves the parent's methods by name at run time; if one throws, the
            ' Catch reports it, but the function still returns True because Save_Data was already
            ' set.
            If isOpenedFromMainMgr Then
                CallByName(My_Parent_Form, "[493986]", CallType.Method)
                CallByName(My_Parent_Form, "[494016]", CallType.Method)
            End If

        Catch ex As Exception
            ' Any exception from the checks, the file copy or the save ends up here, and the
            ' return value stays as last assigned.
            MsgBox("更新证件号到老数据库出错！" & ex.Message, MsgBoxStyle.Exclamation, "[494082]")
        End Try

    End Function
End Class
