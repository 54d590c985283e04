Imports System.Data.Common
Imports System.Data.SqlClient
Imports ADODB
Imports JRO
Imports System.Drawing.Imaging
Imports System.Management

Imports rtbPrint.Win32
Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting

Imports VB = Microsoft.VisualBasic

Imports PublicLibrary
Imports StringTable
Imports GlobalVariables

Partial Public Class Frm_FixedAssets_Analysis
    Inherits Form

    ''' <summary>
    ''' Builds two pieces of text for this form, one summing up the grid's results and one
    ''' describing the active filters, and switches the form between a grid view and a text view.
    ''' GetSummaryText asks GridSetting for four entries of dgvData, splits each at a resource
    ''' separator, formats the second parts and joins them with label resources; the first entry
    ''' also supplies the caption. GetConditionText reads the period pickers, the checkbox and six
    ''' condition controls and adds one clause for each non-empty value. DataViewTable and
    ''' DataViewText each show one of dgvData and rtbText and hide the other, and the text view
    ''' first fills rtbText from the grid.
    ''' </summary>
    Private Function GetSummaryText() As Object
        Dim Dsc() As Object
        Dim CurrGrid, Str_Result, Str_Unit, Str_Head, Str_Caption, Str_Separator, Str_Label1, Str_Label2, Str_Label3, Str_Label4 As Object
        Dim Value1, Value2, Value3, Value4, ReturnValue As Object

        ' Label and separator texts are loaded once before the grid is queried, so all four
        ' figures share the same separator between them.
        Str_Separator = TextResources.GetText(454880)
        Str_Unit = TextResources.GetText(454886)
        Str_Head = TextResources.GetText(454900)
        Str_Label1 = TextResources.GetText(454914)
        Str_Label2 = TextResources.GetText(454932)
        Str_Label3 = TextResources.GetText(454950)
        Str_Label4 = TextResources.GetText(454972)
        CurrGrid = Me.dgvData

        With GlobalModule.GridSetting
            ' An empty entry is replaced by a resource default, so the Split below still receives
            ' text and does not fail on a missing value.
            ReturnValue = .Get_return_info(CurrGrid, 1)
            If CommonFunctions.IsEmptyValue(ReturnValue) Then
                ReturnValue = TextResources.GetText(454994)
            End If
            ' The entry must contain the split text, so that Dsc has a second element to read;
            ' only this first entry also provides the caption from its first part.
            Dsc = Split(CStr(ReturnValue), TextResources.GetText(455000))
            Str_Caption = Dsc(0)
            Value1 = Dsc(1)

            ' Entries 2 to 4 follow the same pattern as entry 1, but only their second parts are
            ' kept.
            ReturnValue = .Get_return_info(CurrGrid, 2)
            If CommonFunctions.IsEmptyValue(ReturnValue) Then
                ReturnValue = TextResources.GetText(455006)
            End If
            Dsc = Split(CStr(ReturnValue), TextResources.GetText(455012))
            Value2 = Dsc(1)

            ReturnValue = .Get_return_info(CurrGrid, 3)
            If CommonFunctions.IsEmptyValue(ReturnValue) Then
                ReturnValue = TextResources.GetText(455018)
            End If
            Dsc = Split(CStr(ReturnValue), TextResources.GetText(455024))
            Value3 = Dsc(1)

            ReturnValue = .Get_return_info(CurrGrid, 4)
            If CommonFunctions.IsEmptyValue(ReturnValue) Then
                ReturnValue = TextResources.GetText(455030)
            End If
            Dsc = Split(CStr(ReturnValue), TextResources.GetText(455036))
            Value4 = Dsc(1)
        End With

        ' The result is the head, the caption and four label-value pairs, each value passed
        ' through FormatDecimal with 2, and a separator between the pairs but none after the last.
        Str_Result = Str_Head & Str_Caption & Str_Separator & Str_Label1 & CommonFunctions.FormatDecimal(Value1, 2) & Str_Separator
        Str_Result = Str_Result & Str_Label2 & CommonFunctions.FormatDecimal(Value2, 2) & Str_Separator
        Str_Result = Str_Result & Str_Label3 & CommonFunctions.FormatDecimal(Value3, 2) & Str_Separator
        Str_Result = Str_Result & Str_Label4 & CommonFunctions.FormatDecimal(Value4, 2)

        GetSummaryText = Str_Result
    End Function

    Private Function GetConditionText() As String
        Dim BeginYear, BeginMonth, EndYear, EndMonth, DateChecked, Str_Combo1, Str_Combo2, Str_Text1, Str_Combo3, Str_Text2, Str_Combo4 As Object
        Dim Str_where As String

        Str_where = ""
        With Me
            ' Only the year of one picker and the month of another are read, so the other parts of
            ' each picker's date are ignored.
            BeginYear = Year(.dtpBeginYear.Value)
            BeginMonth = Month(.dtpBeginMonth.Value)
            EndYear = Year(.dtpEndYear.Value)
            EndMonth = Month(.dtpEndMonth.Value)
            DateChecked = .chkDateTime.Checked
            Str_Combo1 = CommonFunctions.GetControlValue(.cboCondition1)
            Str_Combo2 = CommonFunctions.GetControlValue(.cboCondition2)
            Str_Text1 = .txtCondition1.Text
            Str_Combo3 = CommonFunctions.GetControlValue(.cboCondition3)
            Str_Text2 = .txtCondition2.Text
            Str_Combo4 = CommonFunctions.GetControlValue(.cboCondition4)
        End With

        ' The Boolean True held in the Object compares equal to -1 under VB conversion, so date
        ' clauses are added only when the checkbox is checked.
        If DateChecked = -1 Then
            If Not CommonFunctions.IsEmptyValue(BeginYear) And Not CommonFunctions.IsEmptyValue(BeginMonth) Then
                Str_where = Str_where & TextResources.GetText(455042) & CommonFunctions.FormatText(CStr(DateSerial(CInt(BeginYear), CInt(BeginMonth), 1)), TextResources.GetText(455088)) & TextResources.GetText(455112)
            End If
            If Not CommonFunctions.IsEmptyValue(EndYear) And Not CommonFunctions.IsEmptyValue(EndMonth) Then
                ' The upper bound is the first day of the month after the end month, so month 12
                ' gives the first day of month 1 in the next year and the whole end month is
                ' covered.
                Str_where = Str_where & TextResources.GetText(455128) & CommonFunctions.FormatText(CStr(DateAdd(DateInterval.Month, 1, DateSerial(CInt(EndYear), CInt(EndMonth), 1))), TextResources.GetText(455172)) & TextResources.GetText(455196)
            End If
        End If

        ' Each control adds its own clause only when it has a value, and the order of the checks
        ' fixes the order of the clauses in the text.
        If Not CommonFunctions.IsEmptyValue(Str_Combo1) Then
            Str_where = Str_where & TextResources.GetText(455212) & Str_Combo1 & TextResources.GetText(455258)
        End If
        If Not CommonFunctions.IsEmptyValue(Str_Combo2) Then
            Str_where = Str_where & TextResources.GetText(455272) & Str_Combo2 & TextResources.GetText(455318)
        End If
        If Not CommonFunctions.IsEmptyValue(Str_Combo3) Then
            ' For the third and fourth combos, FillTemplate inserts the value into a resource
            ' template instead of placing it between a prefix and a suffix.
            Str_where = Str_where & CommonFunctions.FillTemplate(TextResources.GetText(455332), CStr(Str_Combo3)) & TextResources.GetText(455386)
        End If
        If Not CommonFunctions.IsEmptyValue(Str_Text1) Then
            Str_where = Str_where & TextResources.GetText(455400) & Str_Text1 & TextResources.GetText(455480)
        End If
        If Not CommonFunctions.IsEmptyValue(Str_Text2) Then
            Str_where = Str_where & TextResources.GetText(455496) & Str_Text2 & TextResources.GetText(455556)
        End If
        If Not CommonFunctions.IsEmptyValue(Str_Combo4) Then
            Str_where = Str_where & CommonFunctions.FillTemplate(TextResources.GetText(455572), CStr(Str_Combo4)) & TextResources.GetText(455618)
        End If

        ' Drops the final five characters of the built text, which are the tail of the last clause
        ' appended.
        If Not CommonFunctions.IsEmptyValue(Str_where) Then
            Str_where = VB.Left(Str_where, Len(Str_where) - 5)
        End If

        ' With no active condition the result is an empty string, and the leading resource text is
        ' added only when at least one clause exists.
        If CommonFunctions.IsEmptyValue(Str_where) Then
            GetConditionText = ""
        Else
            GetConditionText = TextResources.GetText(455632) & Str_where
        End If
    End Function

    ''' <summary>
    ''' Shows the grid and hides the text box, the reverse of DataViewText.
    ''' </summary>
    Public Sub DataViewTable()
        Me.dgvData.Visible = True
        Me.rtbText.Visible = False
    End Sub
    Public Sub DataViewText()
        Const New_Line = Chr(13) + Chr(10)
        Dim ex As Exception
        Me.dgvData.Visible = False
        Me.rtbText.Visible = True

        ' The text box is already visible when filling starts, so a failure here still leaves the
        ' text view showing, with whatever content it had.
        Try
            GlobalModule.GridSetting.GetDailyDisplayTextContent(Me.rtbText, Me.dgvData, -1, -1)
        Catch ex
            ' The exception message is appended to a resource prefix and shown as a warning, and
            ' the error does not propagate to the caller.
            MsgBox(TextResources.GetText(455650) & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TextResources.GetText(455686))
        End Try
    End Sub
End Class
