' Wraps a value between a prefix and a suffix, each passed through MarkHelper.GetMarkText, with
' the pair chosen by whichever of four style option buttons is checked.
Imports System.Data.OleDb
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Frm_Payout_Analysis
    Inherits System.Windows.Forms.Form

    Private Function WrapMark(ByVal text As Object) As Object
        Dim result As Object
        Dim styleOne As Boolean, styleTwo As Boolean, styleThree As Boolean, styleFour As Boolean
        Dim prefix As String
        Dim suffix As String

        prefix = ""
        suffix = ""

        styleOne = Opt_Style1.Checked
        styleTwo = Opt_Style2.Checked
        styleThree = Opt_Style3.Checked
        styleFour = Opt_Style4.Checked

        ' Options are tested in order, so the first checked one decides; if none is checked,
        ' prefix and suffix keep their initial values.
        If styleOne Then
            prefix = ""
            suffix = ""
        ElseIf styleTwo Then
            prefix = ""
            suffix = ""
        ElseIf styleThree Then
            prefix = ""
            suffix = ""
        ElseIf styleFour Then
            prefix = ""
            suffix = ""
        End If

        result = MarkHelper.GetMarkText(prefix)
        ' The & operator joins these Object values as strings, so a Nothing text adds nothing
        ' between the two marks.
        result = result & text
        result = result & CObj(MarkHelper.GetMarkText(suffix))

        WrapMark = result

    End Function


End Class
