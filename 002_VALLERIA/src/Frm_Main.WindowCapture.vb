' Copies what a form currently shows on screen into the bitmap field iBmp using GDI BitBlt on
' device contexts taken from its Graphics objects, defaulting to this form when none is given.
' Errors are reported in a message box, and device contexts and Graphics objects are freed
' afterwards.
Partial Public Class Frm_Main
    Inherits Form

    Private WithEvents cmOpenScreenAllRose As ToolStripMenuItem
    Private WithEvents MenuOpenScreenAllRose As ToolStripMenuItem
    Private WithEvents MenuOpenScreenPhotoBoard As ToolStripMenuItem
    Private WithEvents cmOpenScreenPhotoBoard As ToolStripMenuItem

#Region "新生儿管理"

    Private iBmp As Bitmap
    Private Sub GetWindowCaputer(ByVal frm As Form)
        Dim hdcSrc As IntPtr
        Dim hdcDest As IntPtr
        Dim gDest As Graphics
        Dim gSrc As Graphics
        Dim frmSize As Size
        Try
            If frm Is Nothing Then
                frm = Me
            End If
            ' Repainting first makes the copied pixels match the form's current state.
            frm.Refresh()
            gSrc = frm.CreateGraphics()
            frmSize = frm.Size
            ' The bitmap takes the full form size, but only the client rectangle is copied at
            ' origin 0,0, so any remaining area stays unfilled.
            iBmp = New Bitmap(frmSize.Width, frmSize.Height, gSrc)
            gDest = Graphics.FromImage(iBmp)
            hdcSrc = gSrc.GetHdc()
            hdcDest = gDest.GetHdc()
            BitBlt(hdcDest, 0, 0, frm.ClientRectangle.Width, frm.ClientRectangle.Height, hdcSrc, 0, 0, TernaryRasterOperations.SRCCOPY)
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        Finally
            ' Each device context is released before its Graphics is disposed; a zero handle means
            ' GetHdc was never reached.
            If hdcSrc <> IntPtr.Zero Then gSrc.ReleaseHdc(hdcSrc)
            If hdcDest <> IntPtr.Zero Then gDest.ReleaseHdc(hdcDest)
            If gDest IsNot Nothing Then gDest.Dispose()
            If gSrc IsNot Nothing Then gSrc.Dispose()
        End Try
    End Sub

#End Region

End Class
