' Validates and tidies text typed into Windows Forms controls, reporting problems to the user
' through message boxes. ValidateNumberRange checks one value against numeric, whole-number and
' range rules. CleanControlText trims one control's text, runs it through a fixed series of
' replacements and writes the result back. CleanFormTexts applies that cleaning to a form's text
' and combo boxes. CheckFormTextLength clears any of those boxes whose text exceeds a length
' limit.
Imports VALLERIA
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports ADODB
Imports Microsoft.VisualBasic
Namespace Global.AppModules
Partial Module AppFunctions

    ''' <summary>
    ''' Checks run in this order: numeric and at most 15 characters, then the range switch, then
    ''' whole number, then range. Each failure shows a message, clears the control, gives it focus
    ''' and returns False. An exception is shown in a message, and the function then returns the
    ''' value isValid holds at that point.
    ''' </summary>
    Public Function ValidateNumberRange(ByVal ctrl As Object, Optional ByVal minValue As Double = -1, Optional ByVal maxValue As Double = -1, Optional ByVal valueText As String = "", Optional ByVal wholeNumber As Boolean = False, Optional ByVal includeBounds As Boolean = False) As Boolean
        Dim isValid As Boolean = True
        Dim vvalue, lowText, highText As String
        Dim outOfRange As Boolean

        Try
            vvalue = ""
            lowText = ""
            highText = ""

            ' When valueText is given it is checked instead of the control's text. ctrl must still be a
            ' Control, because a failure clears it and gives it focus.
            If IsEmptyOrDbNull(valueText) Then
                vvalue = CType(ctrl, Control).Text
            Else
                vvalue = valueText
            End If
            ' An empty value passes without any message, so a blank field is never rejected here.
            If IsEmptyOrDbNull(vvalue) Then
                Return isValid
            End If

            ' A 16-character value such as "1234567890123456" is rejected even though it is
            ' numeric.
            If Not IsNumeric(vvalue) Or Len(vvalue) > 15 Then
                MsgBox(StringLookup.HiddenStringTable.GetHiddenText(778560), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(778598))
                CType(ctrl, Control).Text = ""
                CType(ctrl, Control).Focus()
                isValid = False
                Return isValid
            End If

            ' The range check is skipped only when both bounds are -1. If only one is -1, that -1
            ' is used as a real bound: minValue = -1 with maxValue = 10 accepts values above -1
            ' and below 10.
            If minValue = -1 And maxValue = -1 Then
                Return isValid
            End If

            If wholeNumber Then
                ' Int drops the fractional part. "3.5" gives 3, which differs from 3.5, so it is
                ' rejected, while "4.0" gives 4 and passes.
                If Int(vvalue) <> vvalue Then
                    MsgBox(StringLookup.HiddenStringTable.GetHiddenText(778614), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(778648))
                    CType(ctrl, Control).Text = ""
                    CType(ctrl, Control).Focus()
                    isValid = False
                    Return isValid
                End If
            End If

            ' Bounds are exclusive by default: with minValue = 0 and maxValue = 10, both 0 and 10 are rejected.
            ' Setting includeBounds to True accepts both ends.
            outOfRange = CDbl(vvalue) <= minValue Or CDbl(vvalue) >= maxValue
            ' When includeBounds is True this test replaces the exclusive one above, so 0 and 10
            ' pass for a range of 0 to 10.
            If includeBounds Then
                outOfRange = CDbl(vvalue) < minValue Or CDbl(vvalue) > maxValue
            End If

            If outOfRange Then
                ' The formatted bounds are used only to build the message text.
                lowText = Format(minValue, StringLookup.HiddenStringTable.GetHiddenText(778664))
                highText = Format(maxValue, StringLookup.HiddenStringTable.GetHiddenText(778688))
                MsgBox(StringLookup.HiddenStringTable.GetHiddenText(778712) & lowText & StringLookup.HiddenStringTable.GetHiddenText(778722) & highText & StringLookup.HiddenStringTable.GetHiddenText(778728), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(778742))
                CType(ctrl, Control).Text = ""
                CType(ctrl, Control).Focus()
                isValid = False
            End If

        Catch ex As Exception
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(778758) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(778794))
        End Try
        Return isValid
    End Function

    ''' <summary>
    ''' Returns an empty string and leaves the control unchanged when its text is empty or longer
    ''' than 50000 characters. Otherwise the cleaned text is both returned and written back to the
    ''' control.
    ''' </summary>
    Public Function CleanControlText(ByVal ctrl As Object) As String
        Dim result As String = ""
        Dim cleaned, rawText As String
        Try
            If IsDBNull(CType(ctrl, Control).Text) Then
                Return result
            End If
            If IsEmptyOrDbNull(CType(ctrl, Control).Text) Then
                Return result
            End If
            If Len(CType(ctrl, Control).Text) > 50000 Then
                MsgBox(StringLookup.HiddenStringTable.GetHiddenText(778810), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(778838))
                Return result
            End If

            rawText = CType(ctrl, Control).Text
            rawText = Trim(rawText)

            ' The replacements run one after another, so each one sees the output of the ones
            ' before it. Reordering them can change the result. Each one replaces every match
            ' (start 1, count -1) using case-sensitive binary comparison.
            cleaned = Replace(rawText, StringLookup.HiddenStringTable.GetHiddenText(778854), StringLookup.HiddenStringTable.GetHiddenText(778868), 1, -1, CompareMethod.Binary)
            cleaned = Replace(cleaned, StringLookup.HiddenStringTable.GetHiddenText(778878), StringLookup.HiddenStringTable.GetHiddenText(778890), 1, -1, CompareMethod.Binary)
            cleaned = Replace(cleaned, StringLookup.HiddenStringTable.GetHiddenText(778898), "", 1, -1, CompareMethod.Binary)
            cleaned = Replace(cleaned, StringLookup.HiddenStringTable.GetHiddenText(778904), "", 1, -1, CompareMethod.Binary)
            cleaned = Replace(cleaned, StringLookup.HiddenStringTable.GetHiddenText(778914), "", 1, -1, CompareMethod.Binary)
            cleaned = Replace(cleaned, StringLookup.HiddenStringTable.GetHiddenText(778920), "", 1, -1, CompareMethod.Binary)
            cleaned = Replace(cleaned, StringLookup.HiddenStringTable.GetHiddenText(778926), "", 1, -1, CompareMethod.Binary)
            cleaned = Replace(cleaned, StringLookup.HiddenStringTable.GetHiddenText(778932), "", 1, -1, CompareMethod.Binary)
            cleaned = Replace(cleaned, StringLookup.HiddenStringTable.GetHiddenText(778938), StringLookup.HiddenStringTable.GetHiddenText(778944), 1, -1, CompareMethod.Binary)
            cleaned = Replace(cleaned, StringLookup.HiddenStringTable.GetHiddenText(778950), "", 1, -1, CompareMethod.Binary)

            result = cleaned
            CType(ctrl, Control).Text = cleaned

        Catch ex As Exception
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(778960) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(778996))
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Visits only the controls in the form's own Controls collection, so controls inside
    ''' containers are not reached. The type test matches exactly TextBox or ComboBox and excludes
    ''' derived types.
    ''' </summary>
    Public Sub CleanFormTexts(ByVal formObj As Object)
        Dim allFiller As Boolean
        Dim ctl As Control
        Dim pos, ch, cleaned As Object
        Dim frm As Form

        allFiller = True
        frm = CType(formObj, Form)
        For Each ctl In frm.Controls
            If ctl.GetType.Equals(GetType(TextBox)) Or ctl.GetType.Equals(GetType(ComboBox)) Then
                ' The control with this name is never cleaned.
                If Not IsEmptyOrDbNull(ctl.Text) And Not ctl.Name = StringLookup.HiddenStringTable.GetHiddenText(779012) Then
                    cleaned = CleanControlText(ctl)
                    allFiller = True
                    ' If the cleaned text consists only of the single-character string checked
                    ' below, it is cleared. An empty result skips the loop, keeps allFiller True
                    ' and also ends up as an empty string.
                    For pos = 1 To Len(cleaned)
                        ch = Mid(cleaned, pos, 1)
                        If ch <> StringLookup.HiddenStringTable.GetHiddenText(779038) Then
                            allFiller = False
                            Exit For
                        End If
                    Next
                    If allFiller Then
                        cleaned = ""
                    End If
                    ctl.Text = cleaned
                End If
            End If
        Next
        frm = Nothing
    End Sub

    ''' <summary>
    ''' Uses a 200-character limit and exempts two controls by name. The loop does not stop at the
    ''' first offender: each over-long box is cleared and focused, so the last one found keeps the
    ''' focus. Returns True if any box was cleared.
    ''' </summary>
    Public Function CheckFormTextLength(ByVal formObj As Object) As Boolean
        Dim ctl As Control
        Dim found As Boolean
        Dim frm As Form

        found = False
        frm = CType(formObj, Form)
        For Each ctl In frm.Controls
            If ctl.GetType.Equals(GetType(TextBox)) Or ctl.GetType.Equals(GetType(ComboBox)) Then
                If Not IsEmptyOrDbNull(ctl.Text) Then
                    If Not ctl.Name = StringLookup.HiddenStringTable.GetHiddenText(779044) And Not ctl.Name = StringLookup.HiddenStringTable.GetHiddenText(779066) And Len(ctl.Text) > 200 Then
                        MsgBox(StringLookup.HiddenStringTable.GetHiddenText(779092), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(779122))
                        ctl.Text = ""
                        ctl.Focus()
                        found = True
                    End If
                End If
            End If
        Next
        frm = Nothing
        Return found
    End Function
End Module
End Namespace
