' A small floating form that sizes itself to 200 by 30 on load, shows the foreground image,
' refreshes its time label and clears its calibration fields. A separate routine reads today's
' numeric "ut" value from the database into FormTimeCalibration, using the recordset slot shared
' through ModGlobal, and clears that slot and disconnects on both the normal and error paths.
Partial Public Class Frm_Main_SuspensionWindow
    Inherits System.Windows.Forms.Form

    Private WithEvents cmOpenScreenPhotoBoard As System.Windows.Forms.ToolStripMenuItem

    Private CalibrationNum As Integer
    Private FormTimeCalibration As Double
    Private sShutDownMsg As String
    Private endSessionHideForm As Boolean
    ''' <summary>
    ''' Shared, so the resource bitmap is loaded once and used by every instance of the form.
    ''' </summary>
    Private Shared ForeImage As Bitmap = My.Resources.AppForeImage_08
    Private txtScreenWidth As Integer
    Private EnableFormTimerTick As Integer

    ''' <summary>
    ''' 获取当前可执行程序集的版本
    ''' </summary>
    Public ReadOnly Property AssemblyVersion() As String
        Get
            Return System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Get
    End Property

    Private Sub InitForm() Handles MyBase.Load
        Try
            EnableFormTimerTick = 1

            ' Working-area width of the primary screen, which leaves out the taskbar.
            txtScreenWidth = Screen.PrimaryScreen.WorkingArea.Width

            '还原hide为 false
            endSessionHideForm = False

            Dim ff = Me

            ff.Width = 200
            ff.Height = 30

            ff.lblInfo.Visible = False

            ff.picMoveImg.Image = ForeImage

            ' Clears only the local alias; the form itself is untouched.
            ff = Nothing

            ResetState()

            ArrangeControl(lblTime)

            UpdateTimeText()

            CalibrationNum = 0

            '清零
            FormTimeCalibration = 0

            sShutDownMsg = ""

            Frm_Main.setHideSuspendSelected(False)

            LunLiudisplayInfo()

            MoveToBottomRight(lblInfo)

        Catch ex As Exception
            ' Load errors are only reported in a message box, so the form still opens.
            MsgBox(GarnoToAndClassCode.StrConst.ExceptionMsg & ex.Message, MsgBoxStyle.Exclamation, GarnoToAndClassCode.StrConst.ExceptionInfo_ClassName)
        End Try

    End Sub

    Private Sub IniShutDownTimeOnLine()

        Dim m_dataTable As ADODB.Recordset

        Dim varvalut As Object

        Dim m_haveRows As Boolean

        Dim SqlStrInUse As String

        Try

            '处于使用阶段的时间
            SqlStrInUse = GarnoToAndClassCode.StrConst.myselecttimeSql + FromatDateStr(CStr(Today), GarnoToAndClassCode.StrConst.DateFormatStr) + "'"

            ModGlobal.m_Recordset = ModGlobal.GblCls_Main_DBConnect.QueryExt(SqlStrInUse)

            m_dataTable = ModGlobal.m_Recordset

            m_haveRows = Not m_dataTable.EOF

            ' With no rows, FormTimeCalibration keeps its previous value.
            If m_haveRows Then
                varvalut = m_dataTable.Fields("ut").Value

                ' DBNull or text gives 0, while for example "12.5" gives 12.5.
                m_haveRows = IsNumeric(varvalut)

                If m_haveRows Then
                    FormTimeCalibration = varvalut
                Else
                    '赋值为0
                    FormTimeCalibration = 0
                End If
            End If

            m_dataTable = Nothing

            ModGlobal.m_Recordset.Close()

            ModGlobal.m_Recordset = Nothing

            '关闭数据库
            ModGlobal.GblCls_Main_DBConnect.DbDisconnect()

        Catch ex As Exception
            MsgBox(GarnoToAndClassCode.StrConst.IniSDTimeOnLine + ex.Message, _
                   MsgBoxStyle.Exclamation, GarnoToAndClassCode.StrConst.ExceptionInfo_ClassName)

            ' Closes only when the adStateOpen bit is set, because closing a recordset that is not
            ' open raises an error.
            If ModGlobal.m_Recordset IsNot Nothing AndAlso (ModGlobal.m_Recordset.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then
                ModGlobal.m_Recordset.Close()
            End If

            ModGlobal.m_Recordset = Nothing

            '关闭数据库
            ModGlobal.GblCls_Main_DBConnect.DbDisconnect()
        End Try
    End Sub
End Class
