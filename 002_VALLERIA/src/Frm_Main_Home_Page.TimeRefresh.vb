' Shows the current time as digit images in the form's picture boxes. NewDialog_RenewNowTime reads
' the clock once, splits hours, minutes and seconds into tens and units, and passes each digit
' with its target box to PictrueboxRenewPower, which picks the matching resource image. Seconds
' use the small image set, and hours and minutes use the large one. An AM/PM flag follows the
' hour, and the separator dot is shown or hidden by the parity of the counter i_SecondTime.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Management

Partial Public Class Frm_Main_Home_Page
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counter whose parity decides whether picDot is visible; this file reads it but never changes
    ''' it, so the dot only toggles when its parity changes.
    ''' </summary>
    Dim i_SecondTime As Integer '看护时间刷新流水号
#Region "系统时间更新"
    ''' <summary>
    ''' Sets the Image of d through late binding, so d can be any object with an Image property. A
    ''' digit m from 0 to 9 maps to the resource with suffix m+1, so 7 gives _08; any other value
    ''' leaves the image unchanged. Passing True for b_OldNumber picks the small image set.
    ''' </summary>
    Private Sub PictrueboxRenewPower(ByVal d As Object, ByVal m As Integer, Optional ByVal b_OldNumber As Boolean = False)  '将数字改变为Picturebox式的数字
        Dim Timepicturebox As Object
        Dim ImagePictureBox As Object
        If b_OldNumber = True Then
            Timepicturebox = d
            Select Case m
                Case 0
                    Timepicturebox.Image = My.Resources.TimeNumberSmall_01
                Case 1
                    Timepicturebox.Image = My.Resources.TimeNumberSmall_02
                Case 2
                    Timepicturebox.Image = My.Resources.TimeNumberSmall_03
                Case 3
                    Timepicturebox.Image = My.Resources.TimeNumberSmall_04
                Case 4
                    Timepicturebox.Image = My.Resources.TimeNumberSmall_05
                Case 5
                    Timepicturebox.Image = My.Resources.TimeNumberSmall_06
                Case 6
                    Timepicturebox.Image = My.Resources.TimeNumberSmall_07
                Case 7
                    Timepicturebox.Image = My.Resources.TimeNumberSmall_08
                Case 8
                    Timepicturebox.Image = My.Resources.TimeNumberSmall_09
                Case 9
                    Timepicturebox.Image = My.Resources.TimeNumberSmall_10
            End Select
            Timepicturebox = Nothing
        Else
            ImagePictureBox = d
            Select Case m
                Case 0
                    ImagePictureBox.Image = My.Resources.TimeNumber_01
                Case 1
                    ImagePictureBox.Image = My.Resources.TimeNumber_02
                Case 2
                    ImagePictureBox.Image = My.Resources.TimeNumber_03
                Case 3
                    ImagePictureBox.Image = My.Resources.TimeNumber_04
                Case 4
                    ImagePictureBox.Image = My.Resources.TimeNumber_05
                Case 5
                    ImagePictureBox.Image = My.Resources.TimeNumber_06
                Case 6
                    ImagePictureBox.Image = My.Resources.TimeNumber_07
                Case 7
                    ImagePictureBox.Image = My.Resources.TimeNumber_08
                Case 8
                    ImagePictureBox.Image = My.Resources.TimeNumber_09
                Case 9
                    ImagePictureBox.Image = My.Resources.TimeNumber_10
            End Select
            ImagePictureBox = Nothing
        End If
    End Sub
    Private Sub NewDialog_RenewNowTime()
        Dim i_HourOne As Integer
        Dim i_HourTwo As Integer
        Dim i_MinuteOne As Integer
        Dim i_MinuteTwo As Integer
        Dim i_SecondOne As Integer
        Dim i_SecondTwo As Integer
        Try
            ' Reading the clock once keeps hour, minute and second from the same instant, so
            ' crossing a second boundary during the call cannot mix values.
            Dim t_now As DateTime = Now
            Dim i_Hour As Integer = Hour(t_now)
            Dim i_Minute As Integer = Minute(t_now)
            Dim i_Second As Integer = Second(t_now)
            ' Int floors the floating quotient, so 14:07:35 gives hour digits 1 and 4, minute
            ' digits 0 and 7, and second digits 3 and 5.
            i_HourTwo = CInt(Int(i_Hour / 10))
            i_HourOne = (i_Hour Mod 10)
            i_MinuteTwo = CInt(Int(i_Minute / 10))
            i_MinuteOne = (i_Minute Mod 10)
            i_SecondTwo = CInt(Int(i_Second / 10))
            i_SecondOne = (i_Second Mod 10)
            Dim picHourTwo As PictureBox = picHour
            ' Hours are 24-hour, so the tens digit is 0 to 2. At 0 the box is hidden, so 9 o'clock
            ' shows a single digit instead of a leading zero.
            Select Case i_HourTwo  '改变时的十位
                Case 1
                    picHourTwo.Visible = True
                    picHourTwo.Image = My.Resources.TimeNumber_02
                Case 2
                    picHourTwo.Visible = True
                    picHourTwo.Image = My.Resources.TimeNumber_03
                Case Else
                    picHourTwo.Visible = False
            End Select
            picHourTwo = Nothing
            PictrueboxRenewPower(picHour1, i_HourOne)  '改变时的个位
            PictrueboxRenewPower(picMinute, i_MinuteTwo)  '改变分的十位
            PictrueboxRenewPower(picMinute1, i_MinuteOne)  '改变分的个位
            PictrueboxRenewPower(picSec, i_SecondTwo, True)  '改变秒的十位
            PictrueboxRenewPower(picSec1, i_SecondOne, True)  '改变秒的个位
            Dim picAMPM As PictureBox = picFlag
            ' Only the flag switches to PM; the digits stay in 24-hour form, so 14 o'clock still
            ' shows 14, with PM.
            If i_Hour >= 12 Then
                picAMPM.Image = My.Resources.TimeNumber_PM
            Else
                picAMPM.Image = My.Resources.TimeNumber_AM
            End If
            picAMPM = Nothing
            Dim picTimeMark As PictureBox = picDot
            ' An even counter hides the dot and an odd one shows it.
            If i_SecondTime Mod 2 = 0 Then
                picTimeMark.Visible = False
            Else
                picTimeMark.Visible = True
            End If
            picTimeMark = Nothing
        Catch ex As Exception
            ' Any exception in the update is shown to the user in a message box instead of
            ' reaching the caller.
            MsgBox("错误：" & ex.Message, MsgBoxStyle.Exclamation, "时间更新错误")
        End Try
    End Sub
#End Region
End Class
