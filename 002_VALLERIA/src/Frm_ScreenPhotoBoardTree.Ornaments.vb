' Animates decorative overlays on a photo board form. A timer handler spawns floating head and
' heart ornament forms on every other tick, cycles the photo panel's background and an animated
' label on fixed tick multiples, rotates photos, and now and then shows a slide form.
' createNewOrnamentFloatHead drives one ornament form upward while zigzagging between random
' horizontal bounds, posting each move and the final close to that form through BeginInvoke.
' Instance and shared flags gate which ornaments run, and ornamentTickCount is the clock that
' every schedule reads. The Load handler closes the form unless the product is registered and the
' board is running.
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports System.Net.Mail
Imports ADODB
Imports System.Media
Imports rtbPrint.PrintTheFromRichBoxDLL_v1
Imports System.Security.Cryptography
Imports AxWMPLib
Imports System.Math
Imports System.Timers
Imports Microsoft.VisualBasic.FileIO
Imports System.Threading.Thread
Imports System.Windows.Forms.DataVisualization.Charting


Partial Public Class Frm_ScreenPhotoBoardTree
    Inherits System.Windows.Forms.Form

    Private isBoardStopped As Boolean
    ''' <summary>
    ''' Advanced only at the end of a tick that gets past the stop and visibility checks, so a
    ''' stopped or hidden board freezes every schedule rather than skipping ahead.
    ''' </summary>
    Private ornamentTickCount As Integer
    ''' <summary>
    ''' Pools are picked by Round(UBound * Rnd()), which weights the end indices at half the inner
    ''' ones: with 3 images, index 0 comes from Rnd &lt; 0.25, index 1 from 0.25 to 0.75, and index
    ''' 2 from 0.75 upward. Each pool must be non-empty.
    ''' </summary>
    Private Shared floatHeadImages As Bitmap()
    Private Shared slideImages As Bitmap()
    Private Shared panelBackImages As Bitmap()
    Private Shared slideImageIndex As Integer
    Private Shared r0DxdBFKLTL As Boolean
    Private WDAxd9PL6YY As Boolean
    Private Shared floatHeartImages As Bitmap()
    Private isFloatHeadStopped As Boolean
    Private GmKxdCpyMKe As Boolean

    ''' <summary>
    ''' Moves d up the screen until it is fully above the top edge or GmKxdCpyMKe is set, then
    ''' closes it. Location changes are never applied directly; each one is posted through
    ''' d.BeginInvoke.
    ''' </summary>
    Private Sub createNewOrnamentFloatHead(ByVal d As Form)

        Try

            Randomize()

            ' Int of a Rnd in [0,1) gives a horizontal step of 5 to 10 and a vertical step of 3 to
            ' 6, fixed for this ornament's whole flight.
            Dim moveStepX As Integer = CInt(Int(5 + 6 * Rnd()))

            Dim moveStepY As Integer = CInt(Int(3 + 4 * Rnd()))

            Dim isMoveRight As Boolean = True

            Dim screenBounds As Rectangle

            screenBounds = My.Computer.Screen.Bounds
            Dim screenWidth As Integer = screenBounds.Width

            screenBounds = My.Computer.Screen.Bounds
            Dim screenHeight As Integer = screenBounds.Height

            Dim isStarted As Boolean = True
            Dim counter As Integer = 0

            Dim formLocation As Point = d.Location

            Dim startX As Integer = formLocation.X
            ' rangeWidth is the room to the right of the form. If the form already overhangs the
            ' right edge, the range restarts from x = 0; for example, a screen width of 1920, x =
            ' 1800 and a width of 200 give -80, which becomes startX 0 and a range of 1720.
            Dim rangeWidth As Integer = screenWidth - startX - d.Width

            If rangeWidth < 0 Then

                startX = 0

                rangeWidth = screenWidth - d.Width

            End If

            ' maxX falls between startX and startX + rangeWidth, and minX between 0 and startX, so
            ' minX <= maxX. For example, startX 600 and range 1120 with Rnd values of 0.5 and 0.25
            ' give maxX 860 and minX 150.
            Dim maxX As Integer = CInt(startX + Math.Round(rangeWidth * Rnd()))
            Dim minX As Integer = CInt(Math.Round(startX * Rnd()))

            If maxX > screenWidth Then

                maxX = screenWidth

            End If

            If minX < 0 Then

                minX = 0

            End If

            Dim currentLocation As Point
            Dim currentX As Integer
            Dim currentY As Integer
            Dim setLocation As SetFormLocationDelagate


            While True

                formLocation = d.Location

                ' Y <= -Height means the whole form has left the top of the screen, which ends the
                ' flight.
                If formLocation.Y <= d.Height * -1 Then   '到顶端了

                    Exit While

                End If

                currentLocation = d.Location
                currentX = currentLocation.X

                currentLocation = d.Location
                currentY = currentLocation.Y

                ' The flag is checked both before and after the sleep, so setting it stops the
                ' loop without posting one more move.
                If GmKxdCpyMKe Then

                    Exit While

                End If

                MyThreadSleepTime_Forever()

                ' Bounds are re-picked around the current x whenever the step count Int(Y /
                ' moveStepY) is a multiple of 5. For example, a step of 4 at Y = 400 gives 100,
                ' which triggers a re-pick, so the zigzag width changes every few steps.
                If Int(currentY / moveStepY) Mod 5 = 0 Then

                    startX = currentX
                    rangeWidth = screenWidth - startX - d.Width

                    If rangeWidth < 0 Then

                        startX = 0

                        rangeWidth = screenWidth - d.Width

                    End If

                    maxX = CInt(startX + Math.Round(rangeWidth * Rnd()))
                    minX = CInt(Math.Round(startX * Rnd()))

                    If maxX > screenWidth Then

                        maxX = screenWidth

                    End If

                    If minX < 0 Then

                        minX = 0

                    End If

                End If

                ' Direction flips at either bound. The clamps that follow stop a full step from
                ' overshooting, so x stays inside [minX, maxX].
                If currentX >= maxX Then

                    isMoveRight = False

                End If

                If currentX <= minX Then

                    isMoveRight = True

                End If

                If isMoveRight Then

                    currentX = currentX + moveStepX

                Else

                    currentX = currentX - moveStepX

                End If

                If currentX > maxX Then

                    currentX = maxX

                End If

                If currentX < minX Then

                    currentX = minX

                End If

                If GmKxdCpyMKe Then

                    Exit While

                End If

                setLocation = New SetFormLocationDelagate(AddressOf 设置窗体位置)

                ' Y drops by moveStepY on each pass, and that drop is the upward drift.
                d.BeginInvoke(setLocation, New Object() {d, currentX, currentY - moveStepY})

                VALLERIA.Tools.Delay(30)

            End While

            ' Reached both when the form leaves the top and when GmKxdCpyMKe stops the loop, so
            ' the ornament form is closed in either case.
            Dim closeFloatHead As FormDelegate = New FormDelegate(AddressOf 关闭窗体)

            d.BeginInvoke(closeFloatHead, New Object() {d})

        Catch ex As Exception

            ' An exception leaves the loop here, skipping the close that is posted above.
            MsgBox("Frm_ScreenPhotoBoardTree窗体的createNewOrnamentFloatHead处理失败：" & ex.Message, MsgBoxStyle.Exclamation, "提示")

        End Try


    End Sub


    ''' <summary>
    ''' Logs the action under this form's module name, then toggles the sleep state.
    ''' </summary>
    Private Sub ActionMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Try

            SharedState.GlobalDefinitions.SystemLogRecord.Insert(SharedState.GlobalDefinitions.SystemLogRecord.Get_module_name(Me.Name), "操作")

            SwitchSleepState()

        Catch ex As Exception

            MsgBox("Frm_ScreenPhotoBoardTree窗体的ActionMenuItem_Click处理失败：" & ex.Message, MsgBoxStyle.Exclamation, "提示")

        End Try

    End Sub


    Private Sub Frm_ScreenPhotoBoardTree_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ' Close is followed by Exit Sub, so an unregistered or stopped board never gets the
            ' transparency or topmost setup.
            If Not SharedState.RuntimeState.jr4x3jYmRgu.Product_Is_Registration() Then

                MsgBox("软件尚未注册，无法使用该功能！", MsgBoxStyle.Exclamation, "提示")

                Close()

                Exit Sub

            End If

            If isBoardStopped Then

                Close()

                Exit Sub

            End If

            SharedState.GlobalDefinitions.APIFunction.setFormTransparent(Me, True)

            SharedState.GlobalDefinitions.APIFunction.SetFormTopmost(Me, isShowFormTopMost)

        Catch ex As Exception

            MsgBox("Frm_ScreenPhotoBoardTree窗体的Load处理失败：" & ex.Message, MsgBoxStyle.Exclamation, "提示")

        End Try

    End Sub


    ''' <summary>
    ''' On each tick it may spawn floating ornaments, then, from tick 1 onward, runs the panel,
    ''' label, photo and slide schedules, all keyed to ornamentTickCount.
    ''' </summary>
    Private Sub TimerOrnament_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles myTimer.Tick

        Try

            Dim panelC As Panel

            Dim floatHeadIndex As Integer
            Dim floatHead As Bitmap

            Dim floatHeartIndex As Integer
            Dim floatHeart As Bitmap

            Dim ornamentBitmap4 As Bitmap
            Dim ornamentBitmap5 As Bitmap
            Dim ornamentBitmap6 As Bitmap
            Dim ornamentBitmap7 As Bitmap

            Dim labelOrnament4 As Label
            Dim labelOrnament5 As Label
            Dim labelOrnament6 As Label
            Dim labelOrnament7 As Label

            If isBoardStopped Then

                Return

            End If

            If Not Me.Visible Then

                Return

            End If

            ' The head and heart branches both go through createNewOrnamentFloatHeartForm and
            ' differ only in their pool and stop flag. Each one passes a new Bitmap copy, so no
            ' two ornament forms share a pool bitmap.
            If ornamentTickCount Mod 2 = 0 And Not isFloatHeadStopped And Not isSleepForever Then

                floatHeadIndex = CInt(Math.Round(UBound(floatHeadImages) * Rnd()))

                floatHead = New Bitmap(floatHeadImages(floatHeadIndex))

                createNewOrnamentFloatHeartForm(floatHead)

            End If

            If ornamentTickCount Mod 2 = 0 And Not GmKxdCpyMKe And Not isSleepForever Then

                floatHeartIndex = CInt(Math.Round(UBound(floatHeartImages) * Rnd()))

                floatHeart = New Bitmap(floatHeartImages(floatHeartIndex))

                createNewOrnamentFloatHeartForm(floatHeart)

            End If

            If ornamentTickCount > 0 Then

                panelC = myPanelPhoto

                ' The ElseIf order gives the larger multiples precedence. Tick 240 matches every
                ' test and shows image 0, tick 120 fails the test for 80 and shows image 1, and
                ' tick 100 matches only 20 and shows image 3.
                If ornamentTickCount Mod 80 = 0 Then

                    ' panelBackImages must hold at least 8 images, indices 0..7.
                    panelC.BackgroundImage = panelBackImages(0)

                    panelC.Update()

                ElseIf ornamentTickCount Mod 60 = 0 Then

                    panelC.BackgroundImage = panelBackImages(1)

                    panelC.Update()

                ElseIf ornamentTickCount Mod 40 = 0 Then

                    panelC.BackgroundImage = panelBackImages(2)

                    panelC.Update()

                ElseIf ornamentTickCount Mod 20 = 0 Then

                    panelC.BackgroundImage = panelBackImages(3)

                    panelC.Update()

                End If

                panelC = Nothing

                ' The same precedence applies here with images 4 to 7. Ticks 180, 90, 30 and 15
                ' show images 4, 5, 6 and 7 in turn, and the label is resized to each image before
                ' the image is set.
                If ornamentTickCount Mod 60 = 0 Then

                    ornamentBitmap4 = panelBackImages(4)

                    labelOrnament4 = picDongHua_1
                    labelOrnament4.Width = ornamentBitmap4.Width
                    labelOrnament4.Height = ornamentBitmap4.Height
                    labelOrnament4.Image = ornamentBitmap4
                    labelOrnament4.Update()

                    labelOrnament4 = Nothing

                ElseIf ornamentTickCount Mod 45 = 0 Then

                    ornamentBitmap5 = panelBackImages(5)

                    labelOrnament5 = picDongHua_1
                    labelOrnament5.Width = ornamentBitmap5.Width
                    labelOrnament5.Height = ornamentBitmap5.Height
                    labelOrnament5.Image = ornamentBitmap5
                    labelOrnament5.Update()

                    labelOrnament5 = Nothing

                ElseIf ornamentTickCount Mod 30 = 0 Then

                    ornamentBitmap6 = panelBackImages(6)

                    labelOrnament6 = picDongHua_1
                    labelOrnament6.Width = ornamentBitmap6.Width
                    labelOrnament6.Height = ornamentBitmap6.Height
                    labelOrnament6.Image = ornamentBitmap6
                    labelOrnament6.Update()

                    labelOrnament6 = Nothing

                ElseIf ornamentTickCount Mod 15 = 0 Then

                    ornamentBitmap7 = panelBackImages(7)

                    labelOrnament7 = picDongHua_1
                    labelOrnament7.Width = ornamentBitmap7.Width
                    labelOrnament7.Height = ornamentBitmap7.Height
                    labelOrnament7.Image = ornamentBitmap7
                    labelOrnament7.Update()

                    labelOrnament7 = Nothing

                End If

                If ornamentTickCount Mod 16 = 0 Then

                    照片轮流滚动显示

                End If

                ' Every 22nd tick a random slide is shown, unless either flag is set. The chosen
                ' index is kept in the shared slideImageIndex.
                If ornamentTickCount Mod 22 = 0 And Not WDAxd9PL6YY And Not r0DxdBFKLTL Then

                    Randomize()

                    slideImageIndex = CInt(Math.Round(UBound(slideImages) * Rnd()))

                    ShowSlideForm(slideImages(slideImageIndex))

                End If

            End If

            ' If an exception is thrown earlier in the tick, this increment is skipped and the
            ' next tick runs the same schedule again.
            ornamentTickCount += 1

        Catch ex As Exception

            MsgBox("Frm_ScreenPhotoBoardTree窗体的createNewOrnamentFloatSnowGarland处理失败：" & ex.Message, MsgBoxStyle.Exclamation, "提示")

        End Try


    End Sub

End Class
