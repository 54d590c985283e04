Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataVisualization.Charting
Imports rtbPrint.rtbPrint
Imports VALLERIA.myPublic


Partial Public Class Frm_Finance_Forecast
    Inherits System.Windows.Forms.Form


#Region " 窗体关闭事件 "
    ''' <summary>
    ''' Frm_Module is the form's SystemLogRecord; the entry is filed under the module name looked up
    ''' from this form's Name.
    ''' </summary>
    Private Sub Frm_Finance_Forecast_FormClosed(ByVal d As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Frm_Module.Insert(Frm_Module.Get_module_name(Me.Name), "窗体关闭")
        ' The close routine runs only while G_boo_ShowTask is set; the close is logged either way.
        If G_boo_ShowTask Then
            退出窗体()
        End If
    End Sub
#End Region


#Region " 窗体加载事件 "
    Private Sub Frm_Finance_Forecast_Load(ByVal d As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any failure stops the remaining layout steps and shows a message, but the form still
        ' opens.
        Try
            ' The icon is copied from the main form before the load is logged.
            Me.Icon = Frm_Main.Icon
            Frm_Module.Insert(Frm_Module.Get_module_name(Me.Name), "窗体加载")
            加载窗体样式()
            Me.AutoScroll = True '自动使用滚动条
            Dim mSplC As SplitContainer
            ' The helper returns SplitContainer1, so the scrolling settings below apply to that
            ' container's two panels.
            mSplC = 加载并返回分栏()
            mSplC.Panel1.AutoScroll = True '自动使用滚动条
            mSplC.Panel2.AutoScroll = True '自动使用滚动条
            ' This releases only the local reference; the panels keep their scrolling setting.
            mSplC = Nothing

        Catch ex As Exception
            MsgBox("加载预决算主页面发生错误" + vbCrLf + ex.Message, vbExclamation, "出错信息")
        End Try
    End Sub
#End Region


#Region " 工具栏 "

    Private Sub TSB_Synthesize_Click(ByVal d As Object, ByVal e As System.EventArgs)
        ' Closing raises FormClosed, which logs the close.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Export goes through the shared Frm_ProcessBar: the output folder dialog and the main grid
    ''' are set on it before Print_Preview shows it, because that window reads them.
    ''' </summary>
    Private Sub TSB_PrintView_Amount_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles Button_Transfer.Click, 导出ToolStripMenuItem.Click
        Dim mFrm_ProcessBar As Frm_ProcessBar
        ' Frm_ProcessBar here is the form's default instance, so clearing mFrm_ProcessBar
        ' afterwards releases only the local reference.
        mFrm_ProcessBar = Frm_ProcessBar
        mFrm_ProcessBar.OutObj = RE_Output
        mFrm_ProcessBar.vsgrid = 一级表格
        Y_rtePrint.Print_Preview(Frm_ProcessBar)
        mFrm_ProcessBar = Nothing
    End Sub
    ''' <summary>
    ''' Whatever the handler is named, it only switches the display to the table view.
    ''' </summary>
    Private Sub TSB_Export_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles 接收门诊数据ToolStripMenuItem.Click
        Me.DataViewTable()
    End Sub
    ''' <summary>
    ''' Switches the display to the text view; no data is reloaded.
    ''' </summary>
    Private Sub TSB_Comment_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles 接收住院数据ToolStripMenuItem.Click
        Me.DataViewText()

    End Sub
    Private Sub TSB_RefreshData_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles Button_Query.Click
        ' Switch to the table view first, then reload the figures into it.
        Me.DataViewTable()
        Me.Show_Data()
    End Sub
    Private Sub TSB_Print_Amount_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles Button_Calc.Click
        ' Same as refresh.
        Me.DataViewTable()
        Me.Show_Data()
    End Sub
    ''' <summary>
    ''' Same steps as the refresh handler: table view first, then reload.
    ''' </summary>
    Private Sub TSB_Print_Count_ImportData_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
        Me.DataViewTable()
        Me.Show_Data()
    End Sub



#End Region

#Region "RichTextBox编辑"

    ''' <summary>
    ''' REPrint is TextBox_Log, so copy and select-all act on the log text box.
    ''' </summary>
    Private Sub CMO_Copy_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles 复制ToolStripMenuItem.Click
        REPrint.Copy()
    End Sub
    Private Sub CMO_SelectAll_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles 全选ToolStripMenuItem.Click
        REPrint.SelectAll()
    End Sub
    ''' <summary>
    ''' Each of these three Y_rtePrint helpers only copies the current selection to the clipboard.
    ''' </summary>
    Private Sub CMO_SearchFromInternet_Click(ByVal d As Object, ByVal e As System.EventArgs)
        Y_rtePrint.Edit_SearchFromInternet(REPrint)
    End Sub
    Private Sub CMO_EditApp_Click(ByVal d As Object, ByVal e As System.EventArgs)
        Y_rtePrint.Edit_EditApp(REPrint)
    End Sub
    Private Sub CMO_Translation_Click(ByVal d As Object, ByVal e As System.EventArgs)
        Y_rtePrint.Edit_Translation(REPrint)
    End Sub
    ''' <summary>
    ''' A click on any period button reloads at once; Show_Data checks year first, then quarter, and
    ''' falls back to month.
    ''' </summary>
    Private Sub ShowText_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles RadioButton1.Click, RadioButton2.Click, RadioButton3.Click
        DataViewTable()
        Show_Data()
    End Sub
#End Region

End Class
