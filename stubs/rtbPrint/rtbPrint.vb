' Stand-in for the rtbPrint RichTextBox printing control, which this machine lacks: a RichTextBox
' that prints through PrintDocument. Print(charFrom, charTo, e), called from a PrintDocument's
' PrintPage (for printing and for print preview alike), draws as much of the text as fits in the
' page margins and returns where the next page starts. Print(document, control) prints a picture of
' a control (a chart) on one page of the document. The text is drawn plainly in the control's font.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace rtbPrint.rtbPrintCtrl
    Public Class rtbPrintCtrl
        Inherits RichTextBox

        ''' <summary>Finds text as RichTextBox.Find does and selects the match unless NoHighlight is given
        ''' (Mono's RichTextBox returns the index but selects nothing).</summary>
        Public Shadows Function Find(ByVal str As String, ByVal start As Integer, ByVal options As RichTextBoxFinds) As Integer
            Dim i As Integer = MyBase.Find(str, start, options)
            If i >= 0 AndAlso (options And RichTextBoxFinds.NoHighlight) = 0 Then [Select](i, str.Length)
            Return i
        End Function

        ''' <summary>Draws the text from charFrom up to charTo that fits in e.MarginBounds; returns the index after the last character drawn.</summary>
        Public Function Print(ByVal charFrom As Integer, ByVal charTo As Integer, ByVal e As PrintPageEventArgs) As Integer
            Dim last As Integer = Math.Min(charTo, TextLength)
            If charFrom >= last Then Return charTo
            Dim part As String = Text.Substring(charFrom, last - charFrom)
            Dim fitted As Integer, lines As Integer
            Using fmt As New StringFormat() With {.Trimming = StringTrimming.Word, .FormatFlags = StringFormatFlags.LineLimit}, brush As New SolidBrush(ForeColor)
                e.Graphics.MeasureString(part, Font, New SizeF(e.MarginBounds.Width, e.MarginBounds.Height), fmt, fitted, lines)
                fitted = Math.Max(fitted, 1)
                e.Graphics.DrawString(part.Substring(0, fitted), Font, brush, e.MarginBounds, fmt)
            End Using
            Return charFrom + fitted
        End Function

        ''' <summary>Prints a picture of the control, scaled to the margins, on one page of the document.</summary>
        Public Sub Print(ByVal document As PrintDocument, ByVal control As Control)
            Using picture As New Bitmap(Math.Max(control.Width, 1), Math.Max(control.Height, 1))
                control.DrawToBitmap(picture, New Rectangle(0, 0, picture.Width, picture.Height))
                Dim page As PrintPageEventHandler =
                    Sub(sender As Object, e As PrintPageEventArgs)
                        Dim m As Rectangle = e.MarginBounds
                        Dim scale As Single = Math.Min(CSng(m.Width / picture.Width), CSng(m.Height / picture.Height))
                        e.Graphics.DrawImage(picture, m.X, m.Y, picture.Width * scale, picture.Height * scale)
                        e.HasMorePages = False
                    End Sub
                AddHandler document.PrintPage, page
                Try
                    document.Print()
                Finally
                    RemoveHandler document.PrintPage, page
                End Try
            End Using
        End Sub
    End Class
End Namespace
