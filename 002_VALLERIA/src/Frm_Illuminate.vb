''' <summary>
''' Shows a form whose load and close each write an entry through Mod_Log.OperLog.Insert ("0" on
''' load, "1" on close), which also calls Mod_Form.RemoveForm on close, and which clears the
''' clipboard after Ctrl+C in rtxtInfo.
''' </summary>
Public Class Frm_Illuminate
    Private Sub CmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdConfirm.Click
        Me.Close()
    End Sub

    Private Sub Frm_Illuminate_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs for every way of closing, including the confirm button, so both the log entry and
        ' the removal happen on each close.
        Mod_Log.OperLog.Insert(Mod_Log.OperLog.Get_module_name(Me.Name), "1")
        Mod_Form.RemoveForm(Me)
    End Sub

    Private Sub Frm_Illuminate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Mod_Log.OperLog.Insert(Mod_Log.OperLog.Get_module_name(Me.Name), "0")
    End Sub

    Private Sub rtxtInfo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rtxtInfo.KeyUp
        ' KeyUp comes after the copy has been made, so clearing here empties what Ctrl+C just
        ' copied.
        If e.KeyCode = Keys.C And e.Control Then
            Clipboard.Clear()
        End If
    End Sub

End Class
