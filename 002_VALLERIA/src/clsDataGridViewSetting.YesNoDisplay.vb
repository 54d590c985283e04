' Replaces boolean values in a column range of every grid row with the yes/no text 是 or 否,
' reaching the grid's rows and cells through late binding.
Imports System.Data.OleDb
Imports ADODB
Partial Public Class clsDataGridViewSetting
    Inherits clsDatabaseLink
    Public Sub Set_Data_YesOrNo_Display(ByVal Data_Table_Obj As Object, ByVal start_column As Integer, ByVal end_column As Integer)
        Dim m_rs As Object
        Dim i As Object, m_field_i As Object
        Dim j As Integer
        m_rs = Data_Table_Obj
        For i = 0 To m_rs.RowCount - 1
            ' Both column bounds are inclusive.
            For j = start_column To end_column
                m_field_i = m_rs.Rows(i).Cells(j).Value
                ' Any value that does not compare equal to True is written as 否.
                If m_field_i = True Then
                    m_rs.Rows(i).Cells(j).Value = "是"
                Else
                    m_rs.Rows(i).Cells(j).Value = "否"
                End If
            Next
        Next
        m_rs = Nothing
    End Sub
End Class
