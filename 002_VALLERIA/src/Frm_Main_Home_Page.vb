' Designer half of the home page form: it declares every child control and the form's private
' state, and a separate half of the same partial class builds and handles them. The controls fall
' into groups: date and calendar labels, clock picture boxes with a Windows Forms Timer, a
' three-page tab control of finance panels and link labels, and two charts with 2D/3D radio
' buttons and export buttons. Constant tip strings, time integers and untyped Object arrays hold
' the data those controls show.
Imports System.Drawing.Drawing2D

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Main_Home_Page
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base form release its handle and child controls even if
        ' disposing the component container throws.
        Try
            ' disposing is False on the finalizer path, where other managed objects may already be
            ' finalized, so the container is touched only on an explicit Dispose; it stays Nothing
            ' when the form creates no non-visual components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call must run last and exactly once per Dispose call, after this form's own
            ' resources, to match the Dispose(Boolean) pattern of Form.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is Friend WithEvents, so event handlers in the other half of the class can
    ''' attach with Handles clauses. Assigning a new control to one of these fields moves those
    ''' handlers to the new instance.
    ''' </summary>
    Friend WithEvents NoneContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cPanel As System.Windows.Forms.Panel
    Friend WithEvents lblDiary As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents lblHoliday As System.Windows.Forms.Label
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents lblWeek As System.Windows.Forms.Label
    Friend WithEvents lblNongli As System.Windows.Forms.Label
    Friend WithEvents lblDay As System.Windows.Forms.Label
    Friend WithEvents lblAtert As System.Windows.Forms.Label
    Friend WithEvents panelTime As System.Windows.Forms.Panel
    Friend WithEvents lbl_LocalTime As System.Windows.Forms.Label
    Friend WithEvents picFlag As System.Windows.Forms.PictureBox
    Friend WithEvents picSec1 As System.Windows.Forms.PictureBox
    Friend WithEvents picSec As System.Windows.Forms.PictureBox
    Friend WithEvents picMinute1 As System.Windows.Forms.PictureBox
    Friend WithEvents picMinute As System.Windows.Forms.PictureBox
    Friend WithEvents picDot As System.Windows.Forms.PictureBox
    Friend WithEvents picHour1 As System.Windows.Forms.PictureBox
    Friend WithEvents picHour As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers may update the clock
    ''' picture boxes and labels here without cross-thread marshalling.
    ''' </summary>
    Friend WithEvents myTimer As System.Windows.Forms.Timer
    Friend WithEvents lblShengXiao As System.Windows.Forms.Label
    Friend WithEvents lblXingZuo As System.Windows.Forms.Label
    Friend WithEvents myToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblFinancialKnowlage As System.Windows.Forms.Label
    Friend WithEvents myPanel_6 As System.Windows.Forms.Panel
    Friend WithEvents myPanel_7 As System.Windows.Forms.Panel
    Friend WithEvents myPanel_8 As System.Windows.Forms.Panel
    Friend WithEvents myPanel_12 As System.Windows.Forms.Panel
    Friend WithEvents myPanel_13 As System.Windows.Forms.Panel
    Friend WithEvents myPanel_14 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The three TabPage fields below are pages of this one TabControl, and each page's panels and
    ''' labels are children inside it, not of the form directly.
    ''' </summary>
    Friend WithEvents tabFinanceHome As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents llbRefresh As System.Windows.Forms.LinkLabel
    Friend WithEvents myPanel_10 As System.Windows.Forms.Panel
    Friend WithEvents myPanel_11 As System.Windows.Forms.Panel
    Friend WithEvents myPanel_9 As System.Windows.Forms.Panel
    Friend WithEvents myPanel_4 As System.Windows.Forms.Panel
    Friend WithEvents myPanel_2 As System.Windows.Forms.Panel
    Friend WithEvents myPanel_5 As System.Windows.Forms.Panel
    Friend WithEvents myPanel_3 As System.Windows.Forms.Panel
    Friend WithEvents myPanel_1 As System.Windows.Forms.Panel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TableLine As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents gbStyle As System.Windows.Forms.GroupBox
    Friend WithEvents rb3D As System.Windows.Forms.RadioButton
    Friend WithEvents rb2D As System.Windows.Forms.RadioButton
    Friend WithEvents gbStyle_1 As System.Windows.Forms.GroupBox
    Friend WithEvents rb3D_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb2D_1 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_Sum As System.Windows.Forms.Label
    Friend WithEvents lbl_Sum_1 As System.Windows.Forms.Label
    Friend WithEvents chartPanel As System.Windows.Forms.Panel
    Friend WithEvents chartPanel_1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Both charts come from the System.Windows.Forms.DataVisualization.Charting library, so the
    ''' project must reference that assembly for this declaration to compile.
    ''' </summary>
    Friend WithEvents DataPivotChart As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents DataPivotChart_1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents lbl_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_10 As System.Windows.Forms.Label
    Friend WithEvents lbl_11 As System.Windows.Forms.Label
    Friend WithEvents lbl_9 As System.Windows.Forms.Label
    Friend WithEvents lbl_7 As System.Windows.Forms.Label
    Friend WithEvents lbl_8 As System.Windows.Forms.Label
    Friend WithEvents lbl_12 As System.Windows.Forms.Label
    Friend WithEvents lbl_13 As System.Windows.Forms.Label
    Friend WithEvents lbl_14 As System.Windows.Forms.Label
    Friend WithEvents lbl_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The form owns a single SaveFileDialog for chart export, so both export buttons share its
    ''' filter and last-used settings between uses.
    ''' </summary>
    Friend WithEvents myChartSaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmdOutputChart As System.Windows.Forms.Button
    Friend WithEvents cmdOutputChart1 As System.Windows.Forms.Button
    ''' <summary>
    ''' The totals are LinkLabel controls rather than plain Labels, so each can raise LinkClicked;
    ''' the net and sum fields further down stay plain Labels without that event.
    ''' </summary>
    Friend WithEvents lbl_Income As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_IncomeM As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_IncomeD As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_DebtBank As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_FixedOtherSave As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_FixedOwe As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_FixedBook As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_FixedLive As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_FixedCash As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_Payout As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_PayoutM As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_PayoutD As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_DebtCard As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_DebtCash As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_NetAmt As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_NetAmtM As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_NetAmtD As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_NetFixed As System.Windows.Forms.Label
    Friend WithEvents lbl_DebtSum As System.Windows.Forms.Label
    Friend WithEvents lblCanUseAssets As System.Windows.Forms.Label
    Friend WithEvents lbl_FixedSum As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite their names, these myPic and pic fields are Label controls, not PictureBox controls,
    ''' so any image they show goes through Label properties such as Image.
    ''' </summary>
    Friend WithEvents myPic_9 As System.Windows.Forms.Label
    Friend WithEvents myPic_5 As System.Windows.Forms.Label
    Friend WithEvents myPic_3 As System.Windows.Forms.Label
    Friend WithEvents myPic_1 As System.Windows.Forms.Label
    Friend WithEvents myPic_6 As System.Windows.Forms.Label
    Friend WithEvents myPic_7 As System.Windows.Forms.Label
    Friend WithEvents myPic_8 As System.Windows.Forms.Label
    Friend WithEvents myPic_10 As System.Windows.Forms.Label
    Friend WithEvents myPic_11 As System.Windows.Forms.Label
    Friend WithEvents myPic_4 As System.Windows.Forms.Label
    Friend WithEvents myPic_2 As System.Windows.Forms.Label
    Friend WithEvents picShengXiao As System.Windows.Forms.Label
    Friend WithEvents myPic_12 As System.Windows.Forms.Label
    Friend WithEvents myPic_13 As System.Windows.Forms.Label
    Friend WithEvents myPic_14 As System.Windows.Forms.Label
    Friend WithEvents picXingZuo As System.Windows.Forms.Label
    Friend WithEvents picAlert As System.Windows.Forms.Label
    Friend WithEvents myPic_ZhuFu As System.Windows.Forms.Label

    ''' <summary>
    ''' 定义时间显示
    ''' </summary>
    Private HH As Integer
    ''' <summary>
    ''' As a class-level Integer, MM, like HH above, starts at 0 and keeps its value between calls
    ''' until code in the form assigns it.
    ''' </summary>
    Private MM As Integer

    ''' <summary>
    ''' The constant holds only a carriage-return/line-feed pair, so concatenating it adds a line
    ''' break and no text.
    ''' </summary>
    Private Const sVersion As String = vbCrLf
    ''' <summary>
    ''' Each tip is a compile-time constant built with &amp; and vbCrLf, so the line breaks are
    ''' fixed; a longer line would be clipped or wrapped by the label that displays it.
    ''' </summary>
    Private Const s8 As String = "理财小知识：" & vbCrLf &
        "　理财是关于赚钱、花钱" & vbCrLf &
        "和省钱的学问。有句话说" & vbCrLf &
        "‘你不理财，财不理你’，" & vbCrLf &
        "你知道吗？每月的工资，零" & vbCrLf &
        "存整取与活期储蓄，一年下" & vbCrLf &
        "来利息相差2.375倍。"
    ''' <summary>
    ''' The four shares in this tip add to a whole: 40% + 30% + 20% + 10% = 100% of household
    ''' income.
    ''' </summary>
    Private Const s7 As String = "理财小知识：" & vbCrLf &
        "　4321定律：家庭资产合" & vbCrLf &
        "理分配的比例是家庭收入的" & vbCrLf &
        "40%用于供房及其他方面的" & vbCrLf &
        "投资，30%用于家庭生活开" & vbCrLf &
        "支，20%用于银行存款以备" & vbCrLf &
        "应急之需，10%用于保险。"
    ''' <summary>
    ''' The rule's example follows from its formula: 72 divided by a 2% yearly return gives 36 years
    ''' to double 100,000 into 200,000.
    ''' </summary>
    Private Const s6 As String = "理财小知识：" & vbCrLf &
        "　72定律：不拿回利息利滚" & vbCrLf &
        "利存款，本金增值一倍所需" & vbCrLf &
        "要的时间等于72除以年收益" & vbCrLf &
        "率。比如，如果在银行存10" & vbCrLf &
        "万元，年利率是2%，每年利" & vbCrLf &
        "滚利，多少年能变20万元？" & vbCrLf &
        "答案是36年。"
    ''' <summary>
    ''' The formula gives the example figures: 80 - 30 = 50, so 50% at age 30, and 80 - 50 = 30, so
    ''' 30% at age 50.
    ''' </summary>
    Private Const s5 As String = "理财小知识：" & vbCrLf &
        "　80定律：股票占总资产的" & vbCrLf &
        "合理比重等于80减去年龄的" & vbCrLf &
        "得数添上一个百分号(%)。比" & vbCrLf &
        "如，30岁时股票可占总资产" & vbCrLf &
        "50%，50岁时则占30%为宜。"
    ''' <summary>
    ''' Both parts of this tip use the same tenfold ratio: cover of ten times annual income, and
    ''' premiums of one tenth of that income.
    ''' </summary>
    Private Const s4 As String = "理财小知识：" & vbCrLf &
        "　家庭保险双十定律：家庭" & vbCrLf &
        "保险设定的恰当额度应为家" & vbCrLf &
        "庭年收入的10倍，保费支出" & vbCrLf &
        "的恰当比重应为家庭年收入" & vbCrLf &
        "的10%。"
    ''' <summary>
    ''' The last tip is four lines long, shorter than the others, so a label sized for the longest
    ''' tip leaves blank space below it.
    ''' </summary>
    Private Const s3 As String = "理财小知识：" & vbCrLf &
        "　房贷三一定律：每月房贷" & vbCrLf &
        "金额以不超过家庭当月总收" & vbCrLf &
        "入三分之一为宜。"

    ''' <summary>
    ''' 定义动态数组
    ''' </summary>
    ''' <remarks>用于拼接数组形成完整数据集合传递给图表控件</remarks>
    Private All(,) As Object


    ''' <summary>
    ''' Like All above, this two-dimensional Object array is declared without bounds and stays
    ''' Nothing until a ReDim sizes it. ReDim Preserve can resize only its last dimension, so rows
    ''' appended in a loop must grow along the second index.
    ''' </summary>
    Private All_1(,) As Object

    ''' <summary>
    ''' 定义一维数组
    ''' </summary>
    ''' <remarks>用于每个循环内每个字段的保存</remarks>
    Private Row() As Object

    ''' <summary>
    ''' 定义单月相差月份数
    ''' </summary>
    Private AbsMonth As Double

End Class
