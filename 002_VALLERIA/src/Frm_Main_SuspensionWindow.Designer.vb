<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Main_SuspensionWindow
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmLockScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmMainMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmCloseSuspend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmMouseChuanTou As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmHideSuspendInQuanP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmOtherTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmCalcOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmOSKOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmOpenExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmOpenWord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmOpenPPT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmNotepadOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmOperationInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmWindowsVersion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmTimeSpeech As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmWindowsControl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmAllWindowsMin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmOpenResources As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmShutScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmLock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmSuspend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmXiuMian As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmShutdown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmDisplayMain As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmLogOut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JALTAZO_Timer As System.Windows.Forms.Timer
    Friend WithEvents cmDisplayTopMost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmFormTransparentDegree As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmTransparent_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmTransparent_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmTransparent_3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmTransparent_4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmTransparent_5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmTransparent_6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmTransparent_7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmScreenAlbum As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmOpenScreenPhotoShow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmOpenScreenAllRose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmHideMoveOnScreenEdge As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmLogoff As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmRestartComputer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmEnforceShutdown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmYanShiShutdown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmRestartComputerForced As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator

    Friend WithEvents picMoveImg As System.Windows.Forms.PictureBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label

    Public tmpArray As Object()
    Private m_Counter As Integer
    Private m_OpacityValue As Double
    Private m_InfoText As String
    Public IsCloseThisForm As Boolean
    Private m_IsMouseDown As Boolean
    Private m_IsMoving As Boolean
    Private m_IsHidden As Boolean
    Private Shared s_MoveImage As System.Drawing.Bitmap
    Private m_MouseX As Integer
    Private m_MouseY As Integer
End Class
