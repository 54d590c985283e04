' Routes form events: a click runs lc_SetSheet, a clicked rtbDataView link goes to
' ShellHelper.Launcher.OpenLink, and two shared functions return fixed Booleans.
Option Explicit On
Partial Public Class Frm_Bank_Save_Mgr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Having no Handles clause, this runs only once attached with AddHandler.
    ''' </summary>
    Private Sub SetSheet_Click(ByVal d As Object, ByVal e As System.EventArgs)
        Call lc_SetSheet()
    End Sub

    Private Sub Text_LinkClicked(ByVal d As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles rtbDataView.LinkClicked
        ShellHelper.Launcher.OpenLink(e.LinkText)
    End Sub

    Friend Shared Function AlwaysTrue() As Boolean
        Return True
    End Function

    Friend Shared Function AlwaysFalse() As Boolean
        Return False
    End Function

End Class
