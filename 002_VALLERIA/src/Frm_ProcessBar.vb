''' <summary>
''' 数据导出: the caller sets OutObj (the FolderBrowserDialog that asks for the target folder) and
''' vsgrid (the grid to export) and shows the form; once shown it runs the export with its progress
''' bar and label, then closes.
''' </summary>
Public Class Frm_ProcessBar
    Public OutObj As Object
    Public vsgrid As Object

    Private Sub Frm_ProcessBar_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        SystemRoutines.KSBackup(OutObj, vsgrid, ProgressBar1, LabelInfo, Me)
        Me.Close()
    End Sub
End Class
