Imports VALLERIA
Namespace Global.psywy1tnGLnxifcMxZ
Partial Module Y2bbfd11ILFS4BuoVH
    ' The routines the forms and this module call by these names.

    Public IsFormCanUpdateGridView As Boolean = True

    ' 窗体关闭后释放内存 (设置了关闭窗体时释放内存时，如 Frm_PI_Year_Stat、Frm_Buy_Or_Rent_House 关闭时)
    Public Sub DVwxIrWlgtT(ByVal frm As Object)
        If ETSTJN66JF2kELy8Kc.ModPublic.AutoReleaseMemory = True Then
            PublicModules.PublicFunctions.subReleseMemoryExt()
        End If
    End Sub

    ' 图表复位：取消缩放
    Public Sub tdxxIKGsdQA(ByVal ctrl As Object, ByVal chart As Object)
        chart.ChartAreas(0).AxisX.ScaleView.ZoomReset()
        chart.ChartAreas(0).AxisY.ScaleView.ZoomReset()
    End Sub

    ' 设置了"直接录入支出"时打开首页
    Public Sub omZxHsDD08Q()
        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.Open_Payout_Home_Directily_for_input()
    End Sub

    ' 复制颜色
    Public Sub celxIqSWUcE(ByVal source As Object, ByVal target As Object)
        target.BackColor = source.BackColor
    End Sub

    Public Sub WhexH6bdwQw(Optional ByVal defaultValue As Boolean = False)
        MaxAllForm(defaultValue)
    End Sub

    Public Sub GKwxHub4WOp(Optional ByVal CloseScreenInterface As Boolean = False)
        CloseSonForm(CloseScreenInterface)
    End Sub

    Public Sub NXkxHPYqEqk(ByVal Milliseconds As Integer)
        Tools.Delay(Milliseconds)
    End Sub

    Private Sub FrmDeviceProperty(ByVal frm As Object)
        a6pxIhqxyWe(frm)
    End Sub

    Private Sub GWyxIew3Plr()
        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.ze6xHyJqWfg()
    End Sub
End Module
End Namespace
