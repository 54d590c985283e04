' The names the forms reach as Common.X, Globals.X and Functions.X (without these,
' Common.X and Globals.X would mean System.Data.Common and Microsoft.VisualBasic.Globals). Each
' member is a shared object of GlobalDefinitions or hands on to the routine that does the job.

Namespace Common
    Module CommonForms
        Public Function IsEmptyValue(ByVal Value As Object) As Boolean
            ' Qualified as Public_Main.IsEmptyValue because an unqualified call here would bind to
            ' this module's own IsEmptyValue and call itself.
            Return Public_Main.IsEmptyValue(Value)
        End Function

        Public Function FormatDateString(ByVal Value As Object, Optional ByVal FormatText As String = "yyyy-MM-dd") As String
            Return Public_Main.FormatDate(Value, FormatText)
        End Function

        ' 窗体淡入淡出
        Public Sub AnimateForm(ByVal frm As Object, Optional ByVal LoadKey As Object = "")
            ' LoadKey defaults to "" and goes on to SetFormStyle; Public_Main.Set_Form_Style calls
            ' the same routine without it.
            AppModules.AppFunctions.SetFormStyle(frm, LoadKey)
        End Sub

        Public Sub SetLoc(ByVal frm As Object, ByVal X As Integer, ByVal Y As Integer)
            AppModules.AppFunctions.SetFormLocation(frm, X, Y)
        End Sub

        ' 拖动窗体：按下鼠标时记下位置，移动时让窗体跟随 (并停靠在屏幕边缘)
        Public Sub DragForm(ByVal X As Integer, ByVal Y As Integer)
            SystemRoutines.AppRoutines.SetModuleParams(X, Y)
        End Sub

        Public Sub MoveThisForm(ByVal frm As Object, ByVal button As MouseButtons, ByVal X As Integer, ByVal Y As Integer, Optional ByVal isCanExchange As Boolean = True, Optional ByVal IsSuper As Boolean = False)
            ' The button, both coordinates and both flags go on unchanged; isCanExchange defaults
            ' to True and IsSuper to False.
            SystemRoutines.AppRoutines.MoveDockedForm(frm, button, X, Y, isCanExchange, IsSuper)
        End Sub

        ' 打印控件 (图表) 的图像
        Private PrintedDocument As New Drawing.Printing.PrintDocument

        ''' <summary>
        ''' A new print control is made and disposed on each call, but the PrintDocument is the one
        ''' shared field, so printer and page choices made in Print or OpenPrintSetting carry over
        ''' to every later print, FastPrint included.
        ''' </summary>
        Private Sub PrintControl(ByVal ctrl As Object)
            Using printer As New rtbPrint.rtbPrintCtrl.rtbPrintCtrl
                printer.Print(PrintedDocument, CType(ctrl, Control))
            End Using
        End Sub

        Public Sub Print(ByVal ctrl As Object)
            Using dlg As New PrintDialog
                dlg.Document = PrintedDocument
                ' Cancelling the dialog prints nothing; only OK goes on to PrintControl.
                If dlg.ShowDialog() = DialogResult.OK Then PrintControl(ctrl)
            End Using
        End Sub

        ''' <summary>
        ''' No dialog: prints straight away with whatever settings PrintedDocument holds from
        ''' earlier dialogs.
        ''' </summary>
        Public Sub FastPrint(ByVal ctrl As Object)
            PrintControl(ctrl)
        End Sub

        Public Sub OpenPrintSetting(ByVal ctrl As Object)
            ' PageSetupDialog edits the page settings of the shared document, which the next Print
            ' or FastPrint hands to the print control.
            Using dlg As New PageSetupDialog
                dlg.Document = PrintedDocument
                dlg.ShowDialog()
            End Using
        End Sub

        ' 导出 Excel：由进度窗体完成
        Public Sub ExportExcel(ByVal frm As Object)
            ' Only shows frm as a dialog through Public_Main.ShowForm; the export itself is
            ' whatever frm does.
            Public_Main.ShowForm(frm)
        End Sub
    End Module

    Class PubFunc
        ' 文本框中的数字显示为 "1,900.0000"
        Public Shared Sub set_text_format(ByVal txt As Object)
            ' Same routine as FormHelper.FormatAmount; both format the text box in place.
            SystemRoutines.modPublic_System.txtSetCurrency(txt)
        End Sub

        Public Shared Function round_value(ByVal Value As Object, Optional ByVal Digits As Integer = 2) As Double
            ' Digits defaults to 2 here, as in Public_Main.RoundValue.
            Return Public_Main.RoundValue(Value, Digits)
        End Function

        Public Shared Function is_null_value(ByVal Value As Object) As Boolean
            Return Public_Main.IsEmptyValue(Value)
        End Function
    End Class

    Class ModCommon
        Public Shared Function IsEmptyValue(ByVal Value As Object) As Boolean
            Return Public_Main.IsEmptyValue(Value)
        End Function

        Public Shared Function IsNullOrEmptyValue(ByVal Value As Object) As Boolean
            Return Public_Main.IsEmptyValue(Value)
        End Function

        Public Shared Function FormatDate(ByVal Value As Object, Optional ByVal FormatText As String = "yyyy-MM-dd") As String
            Return Public_Main.FormatDate(Value, FormatText)
        End Function

        Public Shared Function GetSqlText(ByVal SqlName As Object) As String
            Return Public_Main.GetSqlStr(SqlName)
        End Function

        Public Shared Function GetSafeText(ByVal ctrl As Object) As String
            Return Public_Main.GetControlValue(ctrl)
        End Function

        Public Shared Function BuildCondition(ByVal FieldText As Object, ByVal Value As Object) As String
            Return Public_Main.BuildCondition(FieldText, Value)
        End Function

        Public Shared Function UserAccess_Allowed() As Boolean
            ' Returns True for every caller without consulting UserInfo; the permission checks in
            ' Public_Main read UserInfo instead.
            Return True
        End Function

        Public Shared Sub UserAccess_Denied()
            ' Only shows the warning box and returns nothing, so the caller has to stop the
            ' operation itself.
            MsgBox("对不起，您没有该操作权限！", MsgBoxStyle.Exclamation, "持家系统提示")
        End Sub
    End Class

    Class FormHelper
        Public Shared Sub BeginWait(ByVal frm As Object)
            ' Pair with EndWait; Cursor.Current holds only while the UI thread is busy, and
            ' WinForms puts back the control's own cursor once it processes messages again.
            Cursor.Current = Cursors.WaitCursor
        End Sub

        Public Shared Sub EndWait()
            Cursor.Current = Cursors.Default
        End Sub

        ' 数据库正忙 (另一个查询进行中) 时不查询
        Public Shared Function IsNetRunning(ByVal frm As Object) As Boolean
            ' True means the database state equals the busy marker, so callers skip their query
            ' while it is True.
            Return PublicVar.gDbState = PublicVar.gDbBusy
        End Function

        Public Shared Function IsEmptyDate(ByVal Value As Object) As Boolean
            ' True for anything IsDate rejects: Nothing, "" and text such as "abc" all count as
            ' empty dates.
            Return Not IsDate(Value)
        End Function

        Public Shared Sub SaveSplitData()
        End Sub

        Public Shared Function ClampValue(ByVal txt As Object, ByVal MinValue As Double, ByVal MaxValue As Double) As Boolean
            ' It changes nothing in the text box; it only returns CheckNumberRange's verdict on
            ' it.
            Return Public_Main.CheckNumberRange(txt, MinValue, MaxValue)
        End Function

        Public Shared Sub FormatAmount(ByVal txt As Object)
            SystemRoutines.modPublic_System.txtSetCurrency(txt)
        End Sub

        Public Shared Sub ActivateControl(ByVal frm As Object, ByVal ctrl As Object, Optional ByVal yOffset As Integer = 0, Optional ByVal xOffset As Integer = 0)
            ' ctrl must be a Control, or CType throws InvalidCastException.
            CType(ctrl, Control).Focus()
        End Sub
    End Class

    ''' <summary>
    ''' Common.CommonFunctions, and CommonFunctions in the files that import VALLERIA.Common: each
    ''' member hands on to Modules.CommonFunctions.
    ''' </summary>
    Class CommonFunctions
        Public Shared Function IsBlank(ByVal Value As Object) As Boolean
            ' Each member of this class goes two steps, to Modules.CommonFunctions and from there
            ' to Public_Main, so the behavior itself is changed in Public_Main.
            Return Modules.CommonFunctions.IsBlank(Value)
        End Function

        Public Shared Function IsEmptyValue(ByVal Value As Object) As Boolean
            Return Modules.CommonFunctions.IsEmptyValue(Value)
        End Function

        Public Shared Function RoundValue(ByVal Value As Object, Optional ByVal Digits As Integer = 2) As Double
            ' RoundValue here maps to RoundNumber there, which ends in Public_Main.RoundValue and
            ' its round-half-to-even rule.
            Return Modules.CommonFunctions.RoundNumber(Value, Digits)
        End Function

        Public Shared Function RoundNumber(ByVal Value As Object, Optional ByVal Digits As Integer = 2) As Double
            Return Modules.CommonFunctions.RoundNumber(Value, Digits)
        End Function

        Public Shared Function FormatDateText(ByVal Value As Object, Optional ByVal FormatText As String = "yyyy-MM-dd") As String
            Return Modules.CommonFunctions.FormatDateText(Value, FormatText)
        End Function

        Public Shared Function DateTimeToText(ByVal Value As Object) As String
            Return Modules.CommonFunctions.DateTimeToText(Value)
        End Function

        Public Shared Function GetInputValue(ByVal ctrl As Object) As String
            Return Modules.CommonFunctions.GetInputValue(ctrl)
        End Function

        Public Shared Function ValidateNumberInput(ByVal ctrl As Object, Optional ByVal MinValue As Double = -1, Optional ByVal MaxValue As Double = -1, Optional ByVal Text As String = "", Optional ByVal n As Boolean = False, Optional ByVal o As Boolean = False) As Boolean
            Return Modules.CommonFunctions.ValidateNumberInput(ctrl, MinValue, MaxValue, Text, n, o)
        End Function

        Public Shared Function GetAttachmentPath(ByVal SourceFile As Object, ByVal Id As Object, ByVal FileDate As Date) As String
            Return Modules.CommonFunctions.GetAttachmentPath(SourceFile, Id, FileDate)
        End Function

        Public Shared Function GetVoucherPath(ByVal RelativePath As Object) As Object
            ' GetVoucherPath here is GetVoucherFullPath there.
            Return Modules.CommonFunctions.GetVoucherFullPath(RelativePath)
        End Function

        Public Shared Sub BindComboItems(ByVal ctrl As Object, ByVal SqlName As Object, Optional ByVal h As Boolean = False, Optional ByVal m As Boolean = False, Optional ByVal n As String = "", Optional ByVal o As Boolean = True)
            Modules.CommonFunctions.BindComboItems(ctrl, SqlName, h, m, n, o)
        End Sub

        Public Shared Sub FillComboBox(ByVal ctrl As Object, ByVal SqlName As Object, Optional ByVal h As Boolean = False, Optional ByVal m As Boolean = False, Optional ByVal n As String = "", Optional ByVal o As Boolean = True)
            ' FillComboBox is a second name for BindComboItems, with the same flags and defaults.
            Modules.CommonFunctions.BindComboItems(ctrl, SqlName, h, m, n, o)
        End Sub

        Public Shared Sub BindDepartmentCombo(ByVal ctrl As Object, ByVal SqlName As Object, ByVal SelectedText As Object)
            Modules.CommonFunctions.BindDepartmentCombo(ctrl, SqlName, SelectedText)
        End Sub
    End Class

    Class GlobalVars
        ''' <summary>
        ''' The log reference is taken once, when GlobalVars is first initialized.
        ''' </summary>
        Public Shared FormRecorder As clsSystemLogRecord = SystemLogRecord
        Public Shared ReturnToMainOnClose As Boolean
    End Class

    Class PublicModule
        Public Shared dateCalc As clsHuangLi = HuangLi
        ''' <summary>
        ''' Built once from AppPath with a trailing backslash added, so a relative path is appended
        ''' directly after it.
        ''' </summary>
        Public Shared xiangdui As String = AppPath & "\"                ' 相对路径的起点：程序目录
    End Class

    ' 其他产品的审批流程，本程序没有
    Class cExpID
        Public Shared Sub Frm_Flow_See_Detail(ByVal FormName As Object, ByVal EmployeeId As Object, ByVal FlowName As Object)
        End Sub

        Public Shared Sub FlowAccess(ByVal frm As Object, ByVal FlowName As Object)
        End Sub

        Public Shared Sub ShowUploadBaseFrm(ByVal relativePath As Object, ByVal filter As Object, ByVal title As Object, ByVal initialDir As Object, ByVal caption As Object, _
                                            ByVal dialog As Object, ByVal txt As Object, ByVal pic As Object, ByVal frm As Object)
            ' All nine arguments go on to SelectVoucherImage in the same order.
            AppModules.AppFunctions.SelectVoucherImage(relativePath, filter, title, initialDir, caption, dialog, txt, pic, frm)
        End Sub
    End Class

    Class MainFormHelper
        Public Shared Sub ShowMainForm()
            ' Activates the default Frm_Main instance; Activate does not make a hidden form
            ' visible.
            My.Forms.Frm_Main.Activate()
        End Sub
    End Class

    Class ChartHelper
        ' 把图表存为图像文件
        Public Shared Sub ExportChart(ByVal panel As Object, ByVal chart As Object)
            ' A new SaveFileDialog is made on each call and handed over with the chart.
            PublicModules.PublicFunctions.subSaveFileExt(New SaveFileDialog, chart)
        End Sub
    End Class
End Namespace

Namespace Globals
    Class modGlobal
        ''' <summary>
        ''' Like the other aliases, these shared fields take their objects once, when modGlobal is
        ''' first initialized.
        ''' </summary>
        Public Shared DbConn As clsDatabaseLink = DatabaseLink
        Public Shared myDataGridViewSetting As clsDataGridViewSetting = DataGridViewSetting
        Public Shared UserRights As clsUserInfo = UserInfo

        ''' <summary>
        ''' Reads and writes GlobalDefinitions.Rs on each access rather than holding a copy, unlike
        ''' the three fields above.
        ''' </summary>
        Public Shared Property rs As Object
            Get
                Return GlobalDefinitions.Rs
            End Get
            Set(ByVal value As Object)
                GlobalDefinitions.Rs = value
            End Set
        End Property
    End Class

    Class AppVars
        Public Shared ModuleLog As clsSystemLogRecord = SystemLogRecord
        Public Shared SaveSplitPosition As Boolean
    End Class
End Namespace

Class Functions
    ' 窗体靠屏幕左 (或右) 边显示
    Public Shared Sub FormPosition(ByVal frm As Object, ByVal X As Integer)
        ' Only the horizontal position is passed; SetChildFormLocation places frm from X alone.
        AppModules.AppFunctions.SetChildFormLocation(frm, X)
    End Sub
End Class
