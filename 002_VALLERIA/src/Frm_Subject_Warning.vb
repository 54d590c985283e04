''' <summary>
''' Shows a warning form with read-only amount fields and an acknowledgement checkbox, and records
''' the acknowledgement against an item. Loading logs an entry and styles the fields. Confirming
''' with a non-empty subject id and a ticked box writes Warned_Flag for that Item_Id in M_Sys_Item
''' and closes. Closing logs again and disposes the controls.
''' </summary>
Public Class Frm_Subject_Warning

    Private Sub CmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdConfirm.Click

        Try
            Dim traceId As Object = txtSubjectId.Text
            Dim isChecked As Object = cbIKnow.Checked
            ' An empty id or an unticked box closes the form without touching the table.
            If IsNullOrEmptyValue(traceId) Or isChecked = False Then
                Me.Close()
                Exit Sub
            End If
            ' Only a ticked box reaches this point, so the inversion always stores False.
            If (isChecked) Then
                isChecked = False
            Else
                isChecked = True
            End If

            With ItemTable
                .Update("M_Sys_Item", "Warned_Flag", isChecked, "Item_Id", traceId)
            End With
            Me.Close()
        Catch ex As Exception
            ' If Update throws, Me.Close is skipped and the form stays open for another try.
            MsgBox("Error in Update isClicked field: " & ex.Message, vbExclamation, "VALLERIA")
        End Try
    End Sub

    Private Sub Set_Controls()
        With Me.txtAcumulateAmt
            .ForeColor = Color.Red
            .BackColor = Color.White
            .ReadOnly = True
        End With
        With Me.txtOverAmt
            .ForeColor = Color.Red
            .BackColor = Color.White
            .ReadOnly = True
        End With
        With Me.txtOverProportion
            .ForeColor = Color.Red
            .BackColor = Color.White
            .ReadOnly = True
        End With
        With Me.txtPerMonthSumAmt
            .ForeColor = Color.Red
            .BackColor = Color.White
            .ReadOnly = True
        End With
        ' Each load starts unticked, so confirming needs an explicit tick.
        Me.cbIKnow.Checked = False
    End Sub

    Private Sub user_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        SystemLogRecord.Insert(SystemLogRecord.Get_module_name(Me.Name), "打开")
        Call Set_Controls()
    End Sub

    Private Sub Frm_ReportAndAdviceEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SystemLogRecord.Insert(SystemLogRecord.Get_module_name(Me.Name), "关闭")
        Dispose_Form_Controls(Me)

    End Sub
End Class
