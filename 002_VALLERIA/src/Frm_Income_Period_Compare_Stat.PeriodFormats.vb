' Sets both period date pickers' custom formats from decoded strings: one pair for the year
' option, another for the week or month options.
Partial Class Frm_Income_Period_Compare_Stat
    Inherits Form

    Private Sub UpdatePeriodDateFormats()
        Dim IsEnabled As Boolean
        IsEnabled = RadioButtonYear.Checked
        If IsEnabled Then
            DateTimePickerPeriod1.CustomFormat = StringDecoder.Instance.GetString(535692)
            DateTimePickerPeriod2.CustomFormat = StringDecoder.Instance.GetString(535708)
        End If
        ' Tested after the year case, so this pair wins if both are checked; with none checked,
        ' the formats stay unchanged.
        IsEnabled = RadioButtonNWeek.Checked Or RadioButtonNMonth.Checked
        If IsEnabled Then
            DateTimePickerPeriod1.CustomFormat = StringDecoder.Instance.GetString(535724)
            DateTimePickerPeriod2.CustomFormat = StringDecoder.Instance.GetString(535736)
        End If
    End Sub
End Class
