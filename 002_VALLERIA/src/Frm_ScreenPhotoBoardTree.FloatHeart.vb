' Floats picture ornaments up the screen. createNewOrnamentFloatHeartForm wraps a bitmap in a
' borderless form, using white as its transparency key, parks it just below the bottom of the
' screen and starts a worker thread that runs MoveOrnamentPic on it. The worker moves the form
' upward while swinging it sideways between randomly chosen bounds. It posts each new position to
' the form's own thread with BeginInvoke, then hands the form to MoveOrnamentForm. The shared
' counter userTempFormIndex names each form and picks its starting side, and isAddValueOrSubValue
' is a stop flag that every running loop checks.
Partial Public Class Frm_ScreenPhotoBoardTree
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by all instances. It wraps to 1 once past 99999999 and is incremented before use, so
    ''' after wrapping the next form gets 2.
    ''' </summary>
    Private Shared userTempFormIndex As Integer


#Region "喜鹊"
    ''' <summary>
    ''' Read from worker threads: when True, each MoveOrnamentPic loop leaves at its next check, but
    ''' MoveOrnamentForm is still posted afterwards.
    ''' </summary>
    Dim isAddValueOrSubValue As Boolean

    Private Sub MoveOrnamentPic(ByVal d As Form)
        Try
            ' tmp is the sideways step, 5 to 10 px. move_delta is the upward step per tick, 3 to
            ' 6 px.
            Randomize()
            Dim tmp As Integer = Int(5 + Rnd() * 6)
            Dim move_delta As Integer = Int(3 + Rnd() * 4)
            Dim isMoveAdd As Boolean = True
            Dim screenWidth As Integer = My.Computer.Screen.Bounds.Width
            Dim screenHeight As Integer = My.Computer.Screen.Bounds.Height
            Dim startLocationX As Integer = d.Location.X
            ' Room to the right of the form. A negative value means the form sits past the right
            ' edge, so the range restarts at 0: screen 1920, width 100 and X 1900 give -80, then
            ' startLocationX 0 and movewidth 1820.
            Dim movewidth As Integer = screenWidth - startLocationX - d.Width
            If (movewidth < 0) Then
                startLocationX = 0
                movewidth = screenWidth - d.Width
            End If
            ' The right bound falls between the current X and the last X that keeps the form on
            ' screen. The left bound falls between 0 and the current X.
            Dim locationx2 As Integer = startLocationX + Math.Round(movewidth * Rnd())
            Dim locationx As Integer = Math.Round(startLocationX * Rnd())
            If (locationx2 > screenWidth) Then
                locationx2 = screenWidth
            End If
            If (locationx < 0) Then
                locationx = 0
            End If

            ' Runs until the bottom edge is above the top of the screen. The form starts at Y
            ' equal to the screen height, fully below it. The position is read back from the form
            ' on each tick, so progress depends on the earlier posted moves having been applied.
            Do While (d.Location.Y + d.Height > 0)
                Dim currentX As Integer = d.Location.X
                Dim currentY As Integer = d.Location.Y
                If (isAddValueOrSubValue) Then
                    Exit Do
                End If
                MyThreadSleepTime_Forever()

                ' Re-picks the swing bounds around the current X about every fifth step: with
                ' move_delta 4, Y 800 gives 200 Mod 5 = 0.
                If (Int(currentY / move_delta) Mod 5 = 0) Then
                    startLocationX = currentX
                    movewidth = screenWidth - startLocationX - d.Width
                    If (movewidth < 0) Then
                        startLocationX = 0
                        movewidth = screenWidth - d.Width
                    End If
                    locationx2 = startLocationX + Math.Round(movewidth * Rnd())
                    locationx = Math.Round(startLocationX * Rnd())
                    If (locationx2 > screenWidth) Then
                        locationx2 = screenWidth
                    End If
                    If (locationx < 0) Then
                        locationx = 0
                    End If
                End If

                ' Reverses direction at either bound, then clamps so that a step of tmp never
                ' overshoots it.
                If (currentX >= locationx2) Then
                    isMoveAdd = False
                End If
                If (currentX <= locationx) Then
                    isMoveAdd = True
                End If
                If (isMoveAdd) Then
                    currentX += tmp
                Else
                    currentX -= tmp
                End If
                If (currentX > locationx2) Then
                    currentX = locationx2
                End If
                If (currentX < locationx) Then
                    currentX = locationx
                End If

                If (isAddValueOrSubValue) Then
                    Exit Do
                End If
                Dim SetFormLocationDelegate As New SetFormLocationDelagate(AddressOf setsetFormLocation)
                ' The location is set asynchronously on the form's UI thread; this thread only
                ' computes it.
                d.BeginInvoke(SetFormLocationDelegate, d, currentX, currentY - move_delta)
                Sleep(35)
            Loop

            ' Reached both on a normal finish and after an exit on the stop flag.
            Dim MoveDelegate As New MoveDelagate(AddressOf MoveOrnamentForm)
            d.BeginInvoke(MoveDelegate, d)
        Catch ex As Exception
            MsgBox("MoveOrnamentPicThread错误:" & vbCrLf & ex.Message, vbExclamation, "提示")
        End Try
    End Sub


    Public Sub createNewOrnamentFloatHeartForm(ByVal tmpImage As Bitmap)
        Try
            Dim formUserTempHeart As New clsFormWithoutActivation
            Dim tmp_pic As New PictureBox

            If (userTempFormIndex > 99999999) Then
                userTempFormIndex = 1
            End If
            userTempFormIndex += 1

            With tmp_pic
                .Dock = System.Windows.Forms.DockStyle.Fill
                .BackColor = Color.Transparent
                .Image = tmpImage
                .Name = "userTempPic" & userTempFormIndex
            End With

            With formUserTempHeart
                .Controls.Add(tmp_pic)
                .StartPosition = FormStartPosition.Manual
                .Width = tmpImage.Width
                .Height = tmpImage.Height

                Randomize()
                Dim locationx As Integer
                Dim locationxLeft As Integer = Math.Round(My.Computer.Screen.Bounds.Width * Rnd() / 2)
                ' Start position for the right half: a 1920-wide screen gives 960 to 1920, against
                ' 0 to 960 for the left half.
                Dim locationxRight As Integer = Math.Round(My.Computer.Screen.Bounds.Width / 2) * (1 + Rnd())
                Dim locationy As Integer = My.Computer.Screen.Bounds.Height

                ' Even indexes start on the left and odd ones on the right, so successive
                ' ornaments alternate sides.
                Dim isShowHeartType As Boolean = userTempFormIndex Mod 2 = 0
                If (isShowHeartType) Then
                    locationx = locationxLeft
                Else
                    locationx = locationxRight
                End If
                .Location = New Point(locationx, locationy)

                .BackColor = Color.White
                ' White pixels, the form background included, become see-through, so only the
                ' non-white shape of the image shows.
                .TransparencyKey = Color.White
                .MaximizeBox = False
                .MinimizeBox = False
                .ShowIcon = False
                .ShowInTaskbar = False
                .ControlBox = False
                .FormBorderStyle = FormBorderStyle.None
                .Name = "userForm" & userTempFormIndex

                ' Lets the user drag the ornament by pressing on its picture.
                AddHandler tmp_pic.MouseDown, AddressOf MoveForm

                .Show()
                FormHelper.setFormTransparent(formUserTempHeart, False)
                FormHelper.SetFormTopmost(formUserTempHeart, isShowFormTopMost)
                .Update()
            End With

            Dim th As New System.Threading.Thread(AddressOf MoveOrnamentPic)
            ' Passes the form as the thread argument, giving one moving thread per ornament.
            th.Start(formUserTempHeart)
        Catch ex As Exception
            MsgBox("增加特效图片错误:" & vbCrLf & ex.Message, vbExclamation, "提示")
        End Try
    End Sub


#End Region
End Class
