Imports VALLERIA
Namespace Global.rNdcali4ni1hQeiPvS

''' <summary>
''' The short names of the form routines in psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.
''' </summary>
Module eXV29mYx2qISw60aP9
    ' 打开窗体：模式对话框，或 modeless 为 True 时非模式
    Public Sub lmgrRH9ngyU(ByVal frm As Object, Optional ByVal modeless As Boolean = False)
        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.J5lxIZSRNlv(frm, modeless)
    End Sub

    ' 以 MDI 子窗体打开
    Public Sub COyrRsd04PN(ByVal frm As Object)
        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.kFRxIdMikOt(frm)
    End Sub

    Public Sub uyurRcAgyc5()
        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.omZxHsDD08Q()
    End Sub

    ' 今日提示
    Public Sub n6urRD6if0w()
        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.SpgxIfgcJ1W()
    End Sub

    ' 隐藏文件夹
    Public Sub QU1rvaFIgTL(ByVal folder As Object)
        Dim info As New IO.DirectoryInfo(CStr(folder))
        If info.Exists Then info.Attributes = info.Attributes Or IO.FileAttributes.Hidden
    End Sub
End Module

End Namespace
