' Passes this form's DataGridView1 grid to CommonModule.OutputData with fixed arguments.
Partial Class Frm_NoteAffairInfo
    Inherits System.Windows.Forms.Form

    Private Sub OutputDataList()
        CommonModule.OutputData(DataGridView1, "", False, False, "", True)
    End Sub
End Class
