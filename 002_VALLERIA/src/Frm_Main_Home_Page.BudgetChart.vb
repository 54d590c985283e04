' Fills the home page's trend label and trend icon by comparing two sums for the current calendar
' month against the previous month. Four queries run in turn through the shared Stamm_Recordset,
' in the order current, previous, current, previous, and they fill two pairs of totals. Each pair
' gives a difference and a ratio, and these are formatted into one text line. The icon comes from
' the first pair, or from the second pair when the first pair produced no text. Any exception is
' shown in a message box.
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataVisualization.Charting


Imports ADODB
Imports VALLERIA.VALLERIA_PublicModule
Partial Public Class Frm_Main_Home_Page
    Inherits System.Windows.Forms.Form

    Private Sub Setzesumme_des_Personal_Budget_je_Monat_Save_Chart_an_Labeln_Test_Neu()
        '==============================
        Try

            Dim SQL_String_Save_Chart_im_Labeln As String
            Dim strOutputString_Practice_Name As String
            Dim strOutputString_Praxis_MWST_Satz As String
            Dim Monatsanfang As Date
            Dim Monatsende As Date
            Dim Vormonat_Anfang As Date
            Dim Vormonat_Ende As Date
            Dim Summe_Aktuell_1 As Double
            Dim Summe_Vormonat_1 As Double
            Dim Summe_Aktuell_2 As Double
            Dim Summe_Vormonat_2 As Double
            Dim Differenz_1 As Double
            Dim Prozent_1 As Double
            Dim Differenz_2 As Double
            Dim Prozent_2 As Double
            Dim Trend_Bild As System.Drawing.Bitmap
            Dim Feld_Wert As Object
            Dim Ausgabe_Text As String
            '==========================
            SQL_String_Save_Chart_im_Labeln = ""
            strOutputString_Practice_Name = ""
            strOutputString_Praxis_MWST_Satz = ""

            ' Default icon, kept when neither pair of sums differs.
            Trend_Bild = My.Resources.AppIcon_129

            ' Example: on 15 March, Monatsanfang is 1 March and Monatsende is 1 April minus one
            ' day, which is 31 March. Vormonat_Anfang is then 1 February and Vormonat_Ende is the
            ' last day of February.
            Monatsanfang = DateSerial(Year(Today), Month(Today), 1)
            Monatsende = DateAdd(DateInterval.Month, 1, Monatsanfang)
            Monatsende = DateAdd(DateInterval.Day, -1, Monatsende)
            Vormonat_Anfang = DateAdd(DateInterval.Month, -1, Monatsanfang)
            Vormonat_Ende = DateAdd(DateInterval.Day, -1, Monatsanfang)

            '=============== Aktuellen Stamm holen
            SQL_String_Save_Chart_im_Labeln = "" & Datum_Formatieren(Monatsanfang, "") & "" & Datum_Formatieren(Monatsende, "") & ""
            ' Each query reassigns the form-level Stamm_Recordset, so only the most recent result
            ' is read.
            Stamm_Recordset = Datenbank_Verbindung.QueryExt(SQL_String_Save_Chart_im_Labeln)
            With Stamm_Recordset
                ' An empty result or a non-numeric value, such as a null, leaves the sum at its
                ' default of 0.
                If Not .EOF Then
                    Feld_Wert = .Fields("").Value
                    If IsNumeric(Feld_Wert) Then
                        Summe_Aktuell_1 = CDbl(Feld_Wert)
                    End If
                End If
            End With

            SQL_String_Save_Chart_im_Labeln = "" & Datum_Formatieren(Vormonat_Anfang, "") & "" & Datum_Formatieren(Vormonat_Ende, "") & ""
            Stamm_Recordset = Datenbank_Verbindung.QueryExt(SQL_String_Save_Chart_im_Labeln)
            With Stamm_Recordset
                If Not .EOF Then
                    Feld_Wert = .Fields("").Value
                    If IsNumeric(Feld_Wert) Then
                        Summe_Vormonat_1 = CDbl(Feld_Wert)
                    End If
                End If
            End With

            ' This query and the next one use the same two date ranges again and feed the second
            ' pair of sums.
            SQL_String_Save_Chart_im_Labeln = "" & Datum_Formatieren(Monatsanfang, "") & "" & Datum_Formatieren(Monatsende, "") & ""
            Stamm_Recordset = Datenbank_Verbindung.QueryExt(SQL_String_Save_Chart_im_Labeln)
            With Stamm_Recordset
                If Not .EOF Then
                    Feld_Wert = .Fields("").Value
                    If IsNumeric(Feld_Wert) Then
                        Summe_Aktuell_2 = CDbl(Feld_Wert)
                    End If
                End If
            End With

            SQL_String_Save_Chart_im_Labeln = "" & Datum_Formatieren(Vormonat_Anfang, "") & "" & Datum_Formatieren(Vormonat_Ende, "") & ""
            Stamm_Recordset = Datenbank_Verbindung.QueryExt(SQL_String_Save_Chart_im_Labeln)
            With Stamm_Recordset
                If Not .EOF Then
                    Feld_Wert = .Fields("").Value
                    If IsNumeric(Feld_Wert) Then
                        Summe_Vormonat_2 = CDbl(Feld_Wert)
                    End If
                End If
            End With

            Differenz_1 = Summe_Aktuell_1 - Summe_Vormonat_1
            ' With a previous-month sum of 0, the ratio stays 0 rather than dividing by zero.
            ' Example: 1200 now against 1000 before gives a difference of 200 and a ratio of 0.2,
            ' which FormatPercent shows with four decimals.
            If Summe_Vormonat_1 <> 0 Then
                Prozent_1 = Differenz_1 / Summe_Vormonat_1
            End If

            Differenz_2 = Summe_Aktuell_2 - Summe_Vormonat_2
            If Summe_Vormonat_2 <> 0 Then
                Prozent_2 = Differenz_2 / Summe_Vormonat_2
            End If

            ' Equal sums produce no text for this pair, so the icon is left as it was.
            If Summe_Aktuell_1 > Summe_Vormonat_1 Then
                strOutputString_Practice_Name = "" & Runden(Differenz_1, 2) & "" & FormatPercent(Prozent_1, 4) & ""
                Trend_Bild = My.Resources.AppIcon_129
            ElseIf Summe_Aktuell_1 < Summe_Vormonat_1 Then
                strOutputString_Practice_Name = "" & Runden(Differenz_1, 2) & "" & FormatPercent(Prozent_1, 4) & ""
                Trend_Bild = My.Resources.AppIcon_133
            End If

            If Summe_Aktuell_2 > Summe_Vormonat_2 Then
                strOutputString_Praxis_MWST_Satz = "" & Runden(Differenz_2, 2) & "" & FormatPercent(Prozent_2, 4) & ""
                ' The second pair decides the icon only when the first pair produced no text. Here
                ' a rise selects AppIcon_133 and a fall selects AppIcon_129.
                If Ist_Leer(strOutputString_Practice_Name) Then
                    Trend_Bild = My.Resources.AppIcon_133
                End If
            ElseIf Summe_Aktuell_2 < Summe_Vormonat_2 Then
                strOutputString_Praxis_MWST_Satz = "" & Runden(Differenz_2, 2) & "" & FormatPercent(Prozent_2, 4) & ""
                If Ist_Leer(strOutputString_Practice_Name) Then
                    Trend_Bild = My.Resources.AppIcon_129
                End If
            End If

            ' The first line, when present, ends with a newline so that the second line appears
            ' beneath it.
            Ausgabe_Text = ""
            If Not Ist_Leer(strOutputString_Practice_Name) Then
                Ausgabe_Text = Ausgabe_Text & strOutputString_Practice_Name & Environment.NewLine
            End If
            If Not Ist_Leer(strOutputString_Praxis_MWST_Satz) Then
                Ausgabe_Text &= strOutputString_Praxis_MWST_Satz
            End If

            '=============== Labeln im Hauptfenster
            If Not Ist_Leer(Ausgabe_Text) Then
                Ausgabe_Text = "" & Ausgabe_Text
                With GUI_Label_Trend_Bild
                    .Image = Trend_Bild
                    .Visible = True
                End With
                With GUI_Label_12
                    .Text = Ausgabe_Text
                    .Visible = True
                End With
            Else
                With GUI_Label_Trend_Bild
                    .Image = Trend_Bild
                    .Visible = False
                End With
                With GUI_Label_12
                    .Text = Ausgabe_Text
                    .Visible = False
                End With
            End If

        Catch ex As Exception

            '=========================== Nicht im LogJournal speichern 

            MsgBox("Frm_Main_Home_Page " & ex.Message, MsgBoxStyle.Exclamation, "Information")
        End Try
    End Sub

End Class ' Class Frm_Main_Home_Page
