' Shows a caller-supplied message in a read-only style text view and records whether the user
' ticked the acknowledgement checkbox. On load the checkbox is cleared and the message copied into
' rtbDataView. When the form closes, by any route, the checkbox state is saved through SystemInfo,
' and then the window state is stored. Context-menu items copy, select or resize the text, and
' clicked links are opened by clsOpenWeb.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Windows.Forms

Public Class Frm_CreditCardHuanKuan_Tip
    ''' <summary>
    ''' Must be set before the form loads, because Load copies it into rtbDataView once and later
    ''' changes are not shown.
    ''' </summary>
    Public strMsgForCreditCardHuanKuan As String

    ''' <summary>
    ''' Builds a "key|value|" record, for example "cbIKnowForCreditCardHuanKuan|&lt;today's
    ''' date&gt;|" when ticked or "cbIKnowForCreditCardHuanKuan|False|" when not. Errors are only
    ''' reported, so closing still goes ahead.
    ''' </summary>
    Private Sub SetHiddenCreditCardHuanKuanTipValue()
        Dim strValue As String
        Dim strKey As String
        Dim objSystemInfo As clsSystemInfo
        Dim blnChecked As Boolean
        Try
            blnChecked = cbIKnowForCreditCardHuanKuan.Checked
            strKey = cbIKnowForCreditCardHuanKuan.Name
            strValue = ""
            objSystemInfo = SystemInfo
            strValue = strValue & strKey & "|"
            ' A ticked box stores the current date (formatted by the current culture) instead of
            ' True.
            If blnChecked Then
                strValue = strValue & CStr(Today) & "|"
            Else
                strValue = strValue & CStr(blnChecked) & "|"
            End If
            ' The checkbox name goes both inside the value and as a separate argument.
            objSystemInfo.Save_Data(TableSysInfo, KeySysInfo, FieldsSysInfo, strValue, strKey, "", "")
            objSystemInfo = Nothing
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    ''' <summary>
    ''' Every load starts unticked, so a previously saved choice is never shown here.
    ''' </summary>
    Private Sub SetHiddenCreditCardHuanKuanTipNotSelect()
        cbIKnowForCreditCardHuanKuan.Checked = False
        ShowCreditCardHuanKuanMsg()
    End Sub

    Private Sub ShowCreditCardHuanKuanMsg()
        Try
            rtbDataView.Text = strMsgForCreditCardHuanKuan
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    Private Sub CmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdConfirm.Click
        Me.Close()
    End Sub

    Private Sub Frm_CreditCardHuanKuan_Tip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetHiddenCreditCardHuanKuanTipNotSelect()
    End Sub

    ''' <summary>
    ''' Runs for every close, including CmdConfirm and the window's close box.
    ''' </summary>
    Private Sub Frm_CreditCardHuanKuan_Tip_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        SetHiddenCreditCardHuanKuanTipValue()
    End Sub

    Private Sub Frm_CreditCardHuanKuan_Tip_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Puts keyboard focus on the confirm button once the form is visible.
        Me.CmdConfirm.Focus()
    End Sub

    Private Sub Frm_CreditCardHuanKuan_Tip_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Frm_DisplayDebugInfo.SaveWindowsState(Me)
    End Sub

    Private Sub ToolStripMenuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuCopy.Click
        rtbDataView.Copy()
    End Sub

    Private Sub ToolStripMenuSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuSelectAll.Click
        rtbDataView.SelectAll()
    End Sub

    Private Sub ToolStripMenuMagnify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuMagnify.Click
        Frm_DisplayDebugInfo.SetFontSizeMagnify(rtbDataView)
    End Sub

    Private Sub ToolStripMenuShrink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuShrink.Click
        Frm_DisplayDebugInfo.SetFontSizeShrink(rtbDataView)
    End Sub

    Private Sub ToolStripMenuRecovery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuRecovery.Click
        Frm_DisplayDebugInfo.SetFontSizeRecovery(rtbDataView)
    End Sub

    Private Sub rtbDataView_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles rtbDataView.LinkClicked
        clsOpenWeb.OpenWebSiteUseLinkText(e.LinkText)
    End Sub
End Class
