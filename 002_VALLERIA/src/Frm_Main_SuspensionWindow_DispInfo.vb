''' <summary>
''' Shows values from the main suspension window's tmpArray in a small popup that sits directly
''' above or below that window. initForm sets a 200x260 size, fills the labels through loadInfo,
''' which may make the form taller, and only then calls setFormCurrPosition, so the placement uses
''' the final height. Both steps read the main form through its default instance and report any
''' exception in a message box instead of passing it on.
''' </summary>
Public Class Frm_Main_SuspensionWindow_DispInfo

    Private oldPosX As Integer
    Private oldPosY As Integer
    Public Sub initForm()
        Me.Width = 200
        Me.Height = 260
        Me.loadInfo
        Me.setFormCurrPosition
    End Sub
    Public Sub setFormCurrPosition()
        Try
            Dim myMain As Frm_Main_SuspensionWindow = Frm_Main_SuspensionWindow
            Dim currH As Integer = Me.Height
            Dim currX2 As Integer = myMain.Left
            Dim currY As Integer = myMain.Top
            Dim currX As Integer = myMain.Height

            ' The popup goes above the main window only if there is at least its own height of
            ' room above that window's top edge. Otherwise it goes just below, at the main Top
            ' plus the main Height. Example: main Top 100 and popup height 260 gives 100 < 260, so
            ' the popup is placed below.
            Dim cID As Boolean = (currY >= currH)

            If cID Then
                Me.Top = currY - currH
                Me.Left = currX2
            Else
                Me.Top = currY + currX
                Me.Left = currX2
            End If

            myMain = Nothing

        Catch ex As Exception
            MsgBox("Error: " + ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)

        End Try
    End Sub

    Dim formPath As System.Drawing.Drawing2D.GraphicsPath
    Private Sub loadInfo()
        Try
            Dim myMain As Frm_Main_SuspensionWindow
            myMain = Frm_Main_SuspensionWindow
            Dim imaginaryDevil As Integer
            Dim newlyReplace As String
            Dim newlyAccompanying As String

            Dim magicAndGirl As Integer
            Dim isBeindereifert As Boolean

            lblInfo.Text = myMain.tmpArray(0)

            lblInfo1.Text = myMain.tmpArray(1)

            lblInfo2.Text = myMain.tmpArray(2)

            ' Keeps only the text before the first comma. If there is no comma, InStr returns 0,
            ' the length passed to Mid becomes -1, and the resulting exception ends in the message
            ' box.
            lblInfo3.Text = Mid(myMain.tmpArray(3), 1, InStr(myMain.tmpArray(3), ",") - 1)

            lblInfo4.Text = myMain.tmpArray(4)

            lblInfo5.Text = myMain.tmpArray(5)

            lblInfo6.Text = myMain.tmpArray(6)

            lblInfo7.Text = myMain.tmpArray(7)

            newlyReplace = " "
            newlyAccompanying = ""
            magicAndGirl = 0

            ' Every element from index 8 onward is joined into one comma-separated string for
            ' lblInfo8. The count is kept so the height can be adjusted afterwards.
            For imaginaryDevil = 8 To UBound(myMain.tmpArray)

                newlyAccompanying = newlyAccompanying & (myMain.tmpArray(imaginaryDevil) & ",")

                magicAndGirl = magicAndGirl + 1

            Next

            isBeindereifert = Not StringFunctions.IsNullOrEmptyString(newlyAccompanying)

            ' Drops the trailing comma and turns line breaks into spaces. If the array has no
            ' element past index 7, the label shows "-".
            If isBeindereifert Then
                newlyAccompanying = Mid(newlyAccompanying, 1, Len(newlyAccompanying) - 1)
                newlyAccompanying = Replace(newlyAccompanying, vbCrLf, newlyReplace)
            Else
                newlyAccompanying = "-"
            End If

            lblInfo8.Text = newlyAccompanying

            isBeindereifert = magicAndGirl > 1

            If isBeindereifert Then
                ' Each joined element after the first adds 12 pixels. For example, 4 elements give
                ' 260 + 36 = 296.
                Me.Height = Me.Height + (12 * (magicAndGirl - 1))
            End If

            myMain = Nothing

        Catch ex As Exception
            MsgBox("Error: " + ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)

        End Try

    End Sub

    Private Sub Frm_Main_SuspensionWindow_DispInfo_Closed(ByVal sender As Object, ByVal e As EventArgs)
        FormFunctions.ReleaseForm(Me)
    End Sub


End Class
