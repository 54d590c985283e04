Imports System.Windows.Forms.DataVisualization.Charting

' Names that the Frm_Main_Home_Page pieces use and no piece defines: each hands on to the declared
' control (charts DataPivotChart / DataPivotChart_1, their 3D switches and rate labels, the tabs) or
' to the routine of the program that does the job.
Partial Public Class Frm_Main_Home_Page
    Inherits System.Windows.Forms.Form

    Private Const CloseDatabase As Boolean = True
    Private Const CalendarDiary_Title As String = ""
    Private Const STR_CHART_DATAPOINT_COLLECTED As String = "CLICKED"
    Private Const UNAUTHORIZED_ENTER_MODULE As String = ""
    Private Const UNAUTHORIZED_ADD_OR_ENTER_MODULE As String = ""
    Private Const UNAUTHORIZED_ADD_PAY_TYPE As String = ""
    Private Const I_AM_ALHPA_PRODUCT As String = ""
    Private Const PRODUCT_Is_NOT_REGISTRation As String = ""
    Private Const NO_CALENDATAR_NOTE_PERMISSION As String = ""
    Private Const NO_CALENDATAR_NOTE_PERMISSION_DO_IT As String = ""
    Private Const NO_HOLIDAY_PERMISSION As String = ""
    Private Const NO_HOLIDAY_PERMISSION_DO_IT As String = ""
    Private Const MODIFY_BANK_SAVE_TYPE_NO_PERMISSION As String = ""
    Private Const NO_BANK_SAVE_MODIFY_PERMISSION_DO_IT As String = ""

#Region "图表的其他名称"
    ' 资产图 (第2页) 与负债图 (第3页)
    Private ReadOnly Property Comm_Year_Month_Day_Price_Chart As Chart
        Get
            ' Comm_Year_Month_Day_Price_Chart, ChartLine and GetChart all return DataPivotChart,
            ' so anything drawn or cleared through one of them shows on the same chart.
            Return DataPivotChart
        End Get
    End Property

    Private ReadOnly Property ChartLine As Chart
        Get
            Return DataPivotChart
        End Get
    End Property

    Private Function GetChart() As Chart
        Return DataPivotChart
    End Function

    Private ReadOnly Property Chart1 As Chart
        Get
            ' Chart1 and Comm_Month_UC both reach DataPivotChart_1, so the two names share one
            ' chart.
            Return DataPivotChart_1
        End Get
    End Property

    Private ReadOnly Property Comm_Month_UC As Chart
        Get
            Return DataPivotChart_1
        End Get
    End Property

    Private ReadOnly Property Comm_Year_UC As RadioButton
        Get
            ' When passed to CreatSeries as rdo, the Checked state of this button turns on the 3D
            ' area style.
            Return rb3D
        End Get
    End Property

    Private ReadOnly Property Comm_Month_Day_UC As RadioButton
        Get
            Return rb3D_1
        End Get
    End Property

    Private ReadOnly Property Tab_Year_Month_Day_Compare_Year As Label
        Get
            ' CreatSeries clears a label like this one first and writes the rate text only when
            ' the rate is not 0.
            Return lbl_Sum
        End Get
    End Property

    Private ReadOnly Property Tab_Year_Month_Day_Compare_Month As Label
        Get
            Return lbl_Sum_1
        End Get
    End Property

    Private ReadOnly Property tb_Month_Day_Compare_Tab As TabControl
        Get
            ' Show_Data selects the first tab of this control once it has built the chart arrays.
            Return tabFinanceHome
        End Get
    End Property

    ' 资产、负债的明细与合计，供两张图使用
    Private Property arr_Asset As Object(,)
        Get
            ' An array is returned by reference, so Show_Data's element writes such as
            ' arr_Asset(0, 1) = ... change the backing field directly.
            Return Comm_Year_Month_Day_Compare_Source_Array
        End Get
        Set(ByVal value As Object(,))
            Comm_Year_Month_Day_Compare_Source_Array = value
        End Set
    End Property

    Private Property arr_Debt As Object(,)
        Get
            Return Comm_Month_Day_Compare_Source_Array
        End Get
        Set(ByVal value As Object(,))
            Comm_Month_Day_Compare_Source_Array = value
        End Set
    End Property

    Private Property arr_Total As Object()
        Get
            ' Show_Data fills this with two elements, the asset sum and then the debt sum.
            Return OtherCostItemCount
        End Get
        Set(ByVal value As Object())
            OtherCostItemCount = value
        End Set
    End Property

    Private Sub Draw_Comm_Compare_Outcome(ByVal chart As Chart, ByVal rdo As RadioButton, ByVal Data(,) As Object, ByVal ToolTip As String, ByVal lblRate As Label, ByVal Rate As Double, ByVal RecolorColor As Color)
        ' Every argument passes unchanged to CreatSeries, so a Rate of 0 clears the chart's areas
        ' and titles rather than drawing.
        CreatSeries(chart, rdo, Data, ToolTip, lblRate, Rate, RecolorColor)
    End Sub

    Private Sub UpdateCursorDisplay()
        ' Invalidate only asks for a repaint of DataPivotChart; the chart is redrawn on the next
        ' paint cycle, not during this call.
        GetChart().Invalidate()
    End Sub
#End Region

#Region "页面"
    Private Sub Init_Controls()
        ' The day of the month picks one of six tips, so the tip changes daily and repeats every
        ' six days. Example: day 1 gives 1 Mod 6 = 1 (s4), day 6 gives 0 (s3), and day 31 gives 1
        ' again.
        Dim tips() As String = {s3, s4, s5, s6, s7, s8}
        lblFinancialKnowlage.Text = tips(DateAndTime.Day(Today) Mod tips.Length)
    End Sub

    Private Sub LoadSettings()
        Init_Controls()
    End Sub

    Private Sub Refresh_Page()
        ' Redraws the clock pictures from the current time.
        NewDialog_RenewNowTime()
    End Sub

    Private Sub Timer_Update()
        ' NewDialog_RenewNowTime shows the separator only when this counter is odd, so run this
        ' before Refresh_Page for the blink to follow the new value.
        i_SecondTime = m_value
    End Sub

    Private Function OpenDB() As Boolean
        ' Nothing is opened here; the result is whatever Db_Is_Ready reports.
        Return Db_Is_Ready()
    End Function

    Private Sub ReleaseDB()
        ' ReleaseDB and CloseDB make the same call, and both disconnect the link shared by the
        ' whole program.
        SharedState.GlobalDefinitions.DatabaseLink.DbDisconnect()
    End Sub

    Private Sub CloseDB()
        SharedState.GlobalDefinitions.DatabaseLink.DbDisconnect()
    End Sub

    Private Function IsFieldEmpty(ByVal Value As Object) As Boolean
        ' Shares IsEmptyValue with Ist_Leer, so both answer the same way for any value.
        Return IsEmptyValue(Value)
    End Function

    Private ReadOnly Property g_Finance_Analysis As clsFinanceStateAnalysis
        Get
            ' Show_Data reads the asset and debt figures from this shared analysis object.
            Return SharedState.GlobalDefinitions.FinanceStateAnalysis
        End Get
    End Property

    ' 合计已由 Show_Data 逐项写入
    Private Sub Set_Total_Amount()
    End Sub

    Private Sub List_From_database()
    End Sub

    Private Sub List_From_database_remove()
    End Sub
#End Region

#Region "链接的检查"
    Private Function ModifyOrAddPermission() As Boolean
        ' CheckDataOperation makes the same check, so both permission tests always agree.
        Return SystemRoutines.AppRoutines.IsUserAuthorized()
    End Function

    Private Sub Unauthorized_Operation()
        ' HandleDataOperationDenied does the same thing, showing the login form.
        AppModules.AppFunctions.ShowLoginForm()
    End Sub

    Private Function CheckDataOperation() As Boolean
        Return SystemRoutines.AppRoutines.IsUserAuthorized()
    End Function

    Private Sub HandleDataOperationDenied()
        AppModules.AppFunctions.ShowLoginForm()
    End Sub

    Private ReadOnly Property License_Info As clsProductRegInfo
        Get
            Return SharedState.GlobalDefinitions.ProductRegInfo
        End Get
    End Property

    Private ReadOnly Property Login_User As clsUserInfo
        Get
            Return SharedState.GlobalDefinitions.UserInfo
        End Get
    End Property

    Private Sub EmptyTempData()
    End Sub

    Private Sub Path_Begin()
    End Sub

    Private Sub Show_ProductUpdateIntroduction(ByVal strTitle As String, ByVal strKey As String)
    End Sub

    Private ReadOnly Property PanelControl As Panel
        Get
            Return cPanel
        End Get
    End Property
#End Region

#Region "月比较与底部信息"
    Private Property Stamm_Recordset As Object
        Get
            ' Datenbank_Verbindung.QueryExt also writes this shared field, so a value set here is
            ' replaced by the next query made through it.
            Return SharedState.GlobalDefinitions.Rs
        End Get
        Set(ByVal value As Object)
            SharedState.GlobalDefinitions.Rs = value
        End Set
    End Property

    Private Function Datum_Formatieren(ByVal Value As Object, ByVal FormatText As String) As String
        Return FormatDate(Value, FormatText)
    End Function

    Private Function Runden(ByVal Value As Object, ByVal Digits As Integer) As Double
        Return RoundNumber(Value, Digits)
    End Function

    Private Function Ist_Leer(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    Private ReadOnly Property GUI_Label_Trend_Bild As Label
        Get
            Return picAlert
        End Get
    End Property

    Private ReadOnly Property GUI_Label_12 As Label
        Get
            Return lblAtert
        End Get
    End Property

    Private ReadOnly Property Boss_XingZuo As Object
        Get
            ' GetTodayZodiac runs again on every read, and the result is not cached.
            Return GetTodayZodiac()
        End Get
    End Property

    Private ReadOnly Property Boss_ShengXiao As Object
        Get
            ' Unlike Boss_XingZuo, this returns whatever text the label holds when it is read.
            Return lblShengXiao.Text
        End Get
    End Property
#End Region

End Class

''' <summary>
''' Shared read-only access to the program-wide log record and user info, so every caller sees the
''' same objects.
''' </summary>
Friend NotInheritable Class module_Utility
    Friend Shared ReadOnly Property auditLog As clsSystemLogRecord
        Get
            Return SharedState.GlobalDefinitions.SystemLogRecord
        End Get
    End Property

    Friend Shared ReadOnly Property userAccess As clsUserInfo
        Get
            Return SharedState.GlobalDefinitions.UserInfo
        End Get
    End Property

    Friend NotInheritable Class modulutil
        Friend Shared Function GetSubjectViewText(ByVal Value As Object) As String
            ' CStr does the conversion, so a value it cannot convert raises InvalidCastException
            ' to the caller.
            Return CStr(Value)
        End Function
    End Class
End Class

Friend NotInheritable Class Form_Helper
    ''' <summary>
    ''' Passes forms to the shared form routines, either as an MDI child or as a dialog.
    ''' </summary>
    Friend Shared Sub Show_Child_Form(ByVal frm As Object)
        FormManagement.FormRoutines.ShowFormAsMdiChild(frm)
    End Sub

    Friend Shared Sub Show_Dialog_Form(ByVal frm As Object)
        FormManagement.FormRoutines.ShowFormAsDialog(frm)
    End Sub

    Friend Shared Sub Output_Control(ByVal strTitle As String, ByVal chart As Object)
        ' Reading My.Forms.Frm_Main_Home_Page creates the default instance if none exists, and its
        ' save dialog is used for the chart.
        PublicModules.PublicFunctions.subSaveFileExt(My.Forms.Frm_Main_Home_Page.myChartSaveFileDialog, chart)
    End Sub
End Class

Friend NotInheritable Class PIFunc
    Friend Shared Sub Show_Form_Central(ByVal frm As Object)
        ' Uses the same routines as Form_Helper, so Show_Form_Central matches Show_Child_Form and
        ' Show_Form_Popup matches Show_Dialog_Form.
        FormManagement.FormRoutines.ShowFormAsMdiChild(frm)
    End Sub

    Friend Shared Sub Show_Form_Popup(ByVal frm As Object)
        FormManagement.FormRoutines.ShowFormAsDialog(frm)
    End Sub

    Friend Shared Sub ControlPanelStatRepaint(ByVal pnl As Object, ByVal ctrl As Object, ByVal strText As String, ByVal isShow As Boolean)
        ' Only pnl is repainted. The call is late-bound, so pnl must expose Invalidate or it fails
        ' at run time.
        pnl.Invalidate()
    End Sub
End Class

Friend NotInheritable Class m_General
    Friend Shared ReadOnly Property userTools As clsUserInfo
        Get
            ' Returns the same shared user object as module_Utility.userAccess and Login_User.
            Return SharedState.GlobalDefinitions.UserInfo
        End Get
    End Property
End Class

Friend NotInheritable Class Datenbank_Verbindung
    Friend Shared Function QueryExt(ByVal Sql As String) As Object
        ' The result is stored in the shared Rs before it is returned, replacing the recordset
        ' held there, which Stamm_Recordset then returns.
        SharedState.GlobalDefinitions.Rs = SharedState.GlobalDefinitions.DatabaseLink.QueryExt(Sql)
        Return SharedState.GlobalDefinitions.Rs
    End Function
End Class
