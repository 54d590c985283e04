' Toggles the forecast form between a grid and a text view of the data, filling the text box when
' it is shown and defaulting to the grid.
Imports DisplayContent.DisplayModule

Partial Public Class Frm_Finance_Forecast
    Inherits System.Windows.Forms.Form

#Region ""
    Public Sub DataViewTable()
        DataView.Visible = True
        rtbDataView.Visible = False
    End Sub

    Public Sub DataViewText()
        DataView.Visible = False
        rtbDataView.Visible = True

        ' A failure is shown in a warning box with the exception message appended, and the text
        ' view stays visible.
        Try
            TextContent.GetDailyDisplayTextContent(rtbDataView, DataView, -1, -1)
        Catch ex As Exception
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(433736) + ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(433772))
        End Try
    End Sub

    Private Sub SetDefaultView()
        DataViewTable()
        With Me
            .rbDay.Checked = True
            ' Freezing column index 2 also pins the columns to its left while scrolling sideways.
            .DataView.Columns(2).Frozen = True
        End With
    End Sub
#End Region
End Class
