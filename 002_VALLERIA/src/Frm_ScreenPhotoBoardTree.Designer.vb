<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ScreenPhotoBoardTree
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

    Friend WithEvents myTimer As System.Windows.Forms.Timer
    Friend WithEvents myPanelPhoto As System.Windows.Forms.Panel
    Friend WithEvents fbdBackup As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents cmMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmShowTopMost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmStartAnimalMove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmStartFloatXiaoShiJianImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picDongHua_1 As System.Windows.Forms.Label
    Friend WithEvents myPhoto_1 As System.Windows.Forms.Panel
    Friend WithEvents myPhoto_2 As System.Windows.Forms.Panel
    Friend WithEvents myPhoto_5 As System.Windows.Forms.Panel
    Friend WithEvents myPhoto_3 As System.Windows.Forms.Panel
    Friend WithEvents myPhoto_4 As System.Windows.Forms.Panel
    Friend WithEvents myPhoto_10 As System.Windows.Forms.Panel
    Friend WithEvents myPhoto_7 As System.Windows.Forms.Panel
    Friend WithEvents myPhoto_8 As System.Windows.Forms.Panel
    Friend WithEvents myPhoto_6 As System.Windows.Forms.Panel
    Friend WithEvents myPhoto_11 As System.Windows.Forms.Panel
    Friend WithEvents picDongHua_2 As System.Windows.Forms.Label
    Friend WithEvents myPhoto_9 As System.Windows.Forms.Panel
    Friend WithEvents picDongHua_4 As System.Windows.Forms.Label
    Friend WithEvents picDongHua_3 As System.Windows.Forms.Label
    Friend WithEvents picDongHua_5 As System.Windows.Forms.Label
    Friend WithEvents cmStartFloatHeart As System.Windows.Forms.ToolStripMenuItem

    Private isMoving As Boolean
    Private mouseStartX As Integer
    Private mouseStartY As Integer
    Private moveStepX As Integer
    Private moveStepY As Integer
    Private frameIndex As Integer
    Private animalFrames As System.Drawing.Bitmap()
    Private Shared imagesDongHua1 As System.Drawing.Bitmap()
    Private Shared imagesDongHua2 As System.Drawing.Bitmap()
    Private Shared imagesDongHua3 As System.Drawing.Bitmap()
    Private Shared imagesDongHua4 As System.Drawing.Bitmap()
    Private Shared imageIndex As Integer
    Private Shared isImagesLoaded As Boolean
    Public isShowFormTopMost As Boolean
    Private isFloatImageStarted As Boolean
    Private isFloatHeartStarted As Boolean
    Private Shared heartImages As System.Drawing.Bitmap()
    Public isSleepForever As Boolean
    Private isClosing As Boolean
    Private Shared floatCount As Integer
    Private isAnimalMoveStarted As Boolean
    Private Shared photoIndex As Integer
End Class
