' Prepares the form's filter controls and turns the selected grid row into a code string.
' InitComboData fills three combo boxes from delimited list strings, and initForm resets every
' filter to defaults, with a six-month date window, before calling GetDataFromDb to load the grid.
' GetSelectedInfo reads grid columns 17, 14 and 21 of DataView and joins parts of them into one
' semicolon-separated value.
Imports CommonLib.ModFunc

Partial Public Class Frm_Bank_Save_Mgr
    Inherits System.Windows.Forms.Form

    Private Sub InitComboData()
        Dim DtData() As Object
        Dim DTUnit() As Object
        Dim DTFunType() As Object
        tbDeviceUnit.BeginUpdate()
        ' Replace turns each "|" into ",", so both characters act as separators; for example
        ' "A|B,C" yields three items: A, B and C.
        DtData = Split(Replace(SaveTypeListWithBlank, "|", ","), ",", , CompareMethod.Binary)
        tbDeviceUnit.DataSource = DtData
        tbDeviceUnit.EndUpdate()
        tbBelongUnit.BeginUpdate()
        DTUnit = Split(Replace(EnableListWithBlank, "|", ","), ",", , CompareMethod.Binary)
        tbBelongUnit.DataSource = DTUnit
        tbBelongUnit.EndUpdate()
        tbDeviceType.BeginUpdate()
        DTFunType = Split(Replace(CardTypeListWithBlank, "|", ","), ",", , CompareMethod.Binary)
        tbDeviceType.DataSource = DTFunType
        tbDeviceType.EndUpdate()
        ShowTip(tbQueryText, "", False, False, "", True)
    End Sub

    Public Sub initForm()

        isNotLiveSave = False

        ' The default query window runs from six months before today up to today.
        tbDateStart.Value = DateAdd(DateInterval.Month, -6, Today)
        tbDateEnd.Value = Today
        cbCheckSecui.Checked = True

        tbDeviceId.Text = ""
        tbDeviceName.Text = ""
        tbDeviceZone.Text = ""
        tbBelongUnit.Text = ""
        tbDeviceType.Text = ""
        tNo.Text = ""
        tbDeviceAddress.Text = ""
        tbQueryText.Text = ""
        tbDeviceUnit.Text = ""
        tbBsNumber.Text = ""

        rtbDataView.Visible = False
        DataView.Visible = True

        tbBsCount.Enabled = False
        cbFunctionSuccess.Enabled = False
        tbFunctionCount.Enabled = False
        ' The load runs last, so the first query uses the defaults just set above.
        GetDataFromDb()
    End Sub

    Private Function GetSelectedInfo() As Object
        Dim bs_code() As Object
        Dim dgv As Object
        Dim db As Object
        Dim endMark As Object
        Dim lblCode As Object
        Dim unitCode As Object
        Dim sep As Object
        Dim lblUnit As Object
        Dim lblType As Object
        Dim lblZone As Object
        Dim unitName As Object
        Dim typeName As Object
        Dim zoneName As Object
        Dim ln As Object
        Dim bsa As Boolean

        sep = ";"
        endMark = ";"
        lblCode = ""
        lblUnit = ""
        lblType = ""
        lblZone = ""
        dgv = DataView

        With GlobalLib.ModGlobal.GridSetting
            ' Each read column holds a "code,name" pair. An empty cell is replaced by a two-field
            ' placeholder so that index 1 exists after the split.
            ln = .Get_return_info(dgv, 17)
            bsa = IsNullValue(ln)
            If bsa Then
                ln = "预留,预留"
            End If
            bs_code = Split(CStr(ln), ",", , CompareMethod.Binary)
            unitCode = bs_code(0)
            unitName = bs_code(1)

            ln = .Get_return_info(dgv, 14)
            bsa = IsNullValue(ln)
            If bsa Then
                ln = "预留,预留"
            End If
            bs_code = Split(CStr(ln), ",", , CompareMethod.Binary)
            ' Only the name part is kept for type and zone; the unit keeps both code and name.
            typeName = bs_code(1)

            ln = .Get_return_info(dgv, 21)
            bsa = IsNullValue(ln)
            If bsa Then
                ln = "预留,预留"
            End If
            bs_code = Split(CStr(ln), ",", , CompareMethod.Binary)
            zoneName = bs_code(1)
        End With

        ' The label prefixes are empty, so with column 17 = "U01,North" the result is "U01;" &
        ' PadCode(type,4) & ";" & PadCode("North",4) & ";" & PadCode(zone,4) & ";".
        db = lblCode & unitCode & sep & lblType & PadCode(typeName, 4) & sep
        db &= lblUnit & PadCode(unitName, 4) & sep
        db &= lblZone & PadCode(zoneName, 4) & endMark

        Return db
    End Function

End Class
