Imports VALLERIA
Namespace Global.FormManagement
Partial Module FormRoutines
    ' The routines the forms and this module call by these names.

    Public IsFormCanUpdateGridView As Boolean = True

    ' 窗体关闭后释放内存 (设置了关闭窗体时释放内存时，如 Frm_PI_Year_Stat、Frm_Buy_Or_Rent_House 关闭时)
    Public Sub ReleaseMemoryOnFormClose(ByVal frm As Object)
        ' Releases memory only when the shared AutoReleaseMemory setting is True.
        If AppModules.ModPublic.AutoReleaseMemory = True Then
            PublicModules.PublicFunctions.subReleseMemoryExt()
        End If
    End Sub

    ' 图表复位：取消缩放
    Public Sub ResetChartZoom(ByVal ctrl As Object, ByVal chart As Object)
        ' Only the first chart area is reset, X zoom then Y; other areas keep their zoom.
        chart.ChartAreas(0).AxisX.ScaleView.ZoomReset()
        chart.ChartAreas(0).AxisY.ScaleView.ZoomReset()
    End Sub

    ' 复制颜色
    Public Sub CopyBackColor(ByVal source As Object, ByVal target As Object)
        ' Late-bound, so any two objects with BackColor work.
        target.BackColor = source.BackColor
    End Sub

    Private Sub FrmDeviceProperty(ByVal frm As Object)
        ' DeviceProperty calls this after CloseSonForm; an already visible form is only focused.
        ShowFormAsDialog(frm)
    End Sub
End Module
End Namespace
