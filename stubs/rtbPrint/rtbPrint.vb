' Stand-in for the rtbPrint RichTextBox printing control, which this machine lacks: a RichTextBox
' that prints through PrintDocument.
Namespace rtbPrint.rtbPrintCtrl
    Public Class rtbPrintCtrl
        Inherits System.Windows.Forms.RichTextBox
    End Class
End Namespace
