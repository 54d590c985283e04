' Declares the Frm_Main main window's controls, runtime state and Win32 bindings as part of a
' partial class. The menu bar, tool strip, status strip, context-menu items, printing dialogs,
' image-save dialog, timer and media player are all Friend WithEvents fields, so Handles clauses
' anywhere in the class can attach to them and other code in the assembly can reach them. The
' private Shared functions bind user32 and gdi32 calls for global hot keys, pixel copying between
' device contexts and reading the last input time. Each state field starts at its language default
' (False, Nothing, zero or DateTime.MinValue) until other members of the class assign it.
Imports System.Drawing.Printing
Imports System.Drawing.Imaging

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind through Handles clauses, and Friend makes each item visible to
    ''' any code in the same assembly, not only to this form.
    ''' </summary>
    Friend WithEvents MenuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuLogin As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ToolStripSeparator only draws a divider between neighbouring items; holding it as a field
    ''' lets code hide it along with the items it separates.
    ''' </summary>
    Friend WithEvents Sep11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuLockSystem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuModifyPassword As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDataBackup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sep12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFinanceManage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sep21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuPayout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuIncome As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sep22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuBankSaving As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuWithdraw As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sep23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuWaterOil As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFixedAsset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDataChartAnalysis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAlarm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuBudgetAnalysis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sep31 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuPayoutAnalysis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuIncomeAnalysis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuBalanceAnalysis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sep32 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuBankSavingAnalysis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuWithdrawAnalysis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sep33 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuWaterOilAnalysis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFixedAssetAnalysis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sep34 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuFinanceStateAnalysis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuParameterSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFamilyMemberSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSubjectSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sep41 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Sep72 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuOpenExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOpenWord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOpenNotepad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sep73 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuCalculator As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOpenCharTable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOpenKeyboard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sep74 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuOperateSystemInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuWindowVersion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuWindows As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCloseWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCloseAllWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sep82 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuMinimizeAllWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuHideNotifyIcon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sep81 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread through the message loop, so its handler
    ''' may touch controls directly, but a long-running handler freezes the form and missed ticks
    ''' are not queued up.
    ''' </summary>
    Friend WithEvents JALTAZO_Timer As System.Windows.Forms.Timer
    Friend WithEvents JALTAZO_Tool As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolFinanceInput As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolPayoutInput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolIncomeInput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolSaveInput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolWithdrawInput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolWaterOilInput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolFixedAssetInput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolAutoAlarm As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolFinanceAnalysis As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolBudgetAnalysis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolPayoutAnalysis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolBalanceAnalysis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolSaveAnalysis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolFixedAssetAnalysis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSP_11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSP_12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSP_21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSP_22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolFinanceStateAnalysis As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolFinanceSubjectSetting As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolMemberSetting As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolRMBUpperLower As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolCaculator As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolDataBackup As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolJALTAZOHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolLockSystem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolExitSystem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolSep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolSep3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolSep4 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' A status-strip label is still tied to the UI thread, so setting its Text from another thread
    ''' has to go through the form's Invoke.
    ''' </summary>
    Friend WithEvents txtStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents JALTAZO_Menu As System.Windows.Forms.MenuStrip
    Friend WithEvents JALTAZO_Status As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' A ContextMenuStrip appears only when assigned to a control's or NotifyIcon's
    ''' ContextMenuStrip property, or when opened with Show.
    ''' </summary>
    Friend WithEvents cmMainMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmDisplayMain As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmLogOut As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ToolStripProgressBar.Value must stay within Minimum..Maximum (0..100 by default); assigning
    ''' 101 or -1 throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents ProcessBarMain As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents MenuUpgrade As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStatisticReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuYearPI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDayPI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuPICompare As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuPayoutCompareInPeriod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmUpgrade As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmContactUs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmResgister As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCalendarConvert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmCalendarConvert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuHomePage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmAboutUs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuMyNoteBook As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ActiveX host for Windows Media Player, which needs the player's COM component registered on
    ''' the machine and the AxWMPLib and WMPLib interop assemblies shipped with the program, or
    ''' creating the form fails.
    ''' </summary>
    Friend WithEvents BackgroundSound As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents cmOtherTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmCalcOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmOSKOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmNotepadOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmOpenExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmOpenWord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmOperationInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmWindowsVersion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmWindowsControl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmLock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmSuspend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmXiuMian As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmShutdown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmShutScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmLockScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOpenPPT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmOpenPPT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmOpenResources As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmAllWindowsMin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuBankCreditCardUseInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDisplaySuspend As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' One ToolTip component serves many controls through SetToolTip, but ToolStrip items ignore it
    ''' and show their own ToolTipText instead.
    ''' </summary>
    Friend WithEvents myToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents menuHideSuspendInQuanP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmSuspendOperate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmSuspendDisplay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmHideSuspendInQuanP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmMouseChuanTou As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuSaveInterestCalc As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The preview, print and page-setup dialogs act on whatever PrintDocument is assigned to their
    ''' Document property; PrintDocument raises PrintPage once per page and keeps going while the
    ''' handler sets e.HasMorePages to True.
    ''' </summary>
    Friend WithEvents myPrintPreDlg As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents myPrintDoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents myPrintDlg As System.Windows.Forms.PrintDialog
    Friend WithEvents myPageSetupDlg As System.Windows.Forms.PageSetupDialog
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuPrintView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuPageSet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuPrintDo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuPlanManage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuBudget As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAffairsRemind As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuShouZhiPlan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuSaveBitmap As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK once a path is chosen; on Cancel FileName is left as it
    ''' was, so the DialogResult, not FileName, decides whether to save.
    ''' </summary>
    Friend WithEvents myImgSaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmOpenScreenPhotoShow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOpenFullScreenPhoto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmScreenAlbum As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuScreenAlbum As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolHomePage As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmRestartComputer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmLogoff As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmEnforceShutdown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmYanShiShutdown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmRestartComputerForced As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Public flags default to False, and any code in the assembly can set them before it closes or
    ''' quits the form.
    ''' </summary>
    Public IsQuitApplicationNoQuestion As Boolean
    Public DirectQuitApplication As Boolean
    Private isFormReady As Boolean
    ''' <summary>
    ''' Typed Object, so any value fits and it starts as Nothing; readers must check for Nothing and
    ''' cast before use.
    ''' </summary>
    Private stateObject As Object
    Public IsPausePopNotifyForm As Boolean
    Private isIdleState As Boolean
    ''' <summary>
    ''' Stays at DateTime.MinValue until assigned, so subtracting it from Now before the first
    ''' assignment gives a huge TimeSpan rather than zero.
    ''' </summary>
    Private lastCheckTime As DateTime
    Private idleSeconds As Integer
    Private lastInputTime As DateTime
    ''' <summary>
    ''' Subtracting these DateTime values from Now gives a TimeSpan of elapsed time; both stay at
    ''' DateTime.MinValue until something assigns them.
    ''' </summary>
    Public computerStartTime As DateTime
    Public currAppRunTimeOnStart As DateTime
    Public isOpenScreenAllRoseForm As Boolean
    Private isCapturingScreen As Boolean
    ''' <summary>
    ''' Bitmap wraps unmanaged GDI+ memory and implements IDisposable, so replacing this reference
    ''' without calling Dispose leaves the old image's memory held until finalisation.
    ''' </summary>
    Private screenBitmap As Bitmap
    Private screenBitmapFileName As String

    ''' <summary>
    ''' These are bit flags for RegisterHotKey's fsModifiers and combine with Or: Ctrl+Shift is 2 Or
    ''' 4 = 6, and Ctrl+Alt+Shift is 7, and since each is a distinct power of two no two
    ''' combinations collide.
    ''' </summary>
    Private Const MOD_ALT As Integer = 1
    Private Const MOD_CONTROL As Integer = 2
    Private Const MOD_SHIFT As Integer = 4

    ''' <summary>
    ''' Binds a system-wide key combination to a window handle, after which Windows posts WM_HOTKEY
    ''' carrying this id to that window's message queue, so the form's handle must already exist. It
    ''' returns False when the combination is already held, and SetLastError:=True keeps
    ''' Marshal.GetLastWin32Error meaningful after that failure; vk is a virtual-key code such as a
    ''' Keys value.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32.dll", _
        EntryPoint:="RegisterHotKey", _
        CharSet:=System.Runtime.InteropServices.CharSet.Auto, _
        SetLastError:=True)> _
   Private Shared Function _
      RegisterHotKey(ByVal hwnd As IntPtr, _
                     ByVal id As Integer, _
                     ByVal fsModifiers As Integer, _
                     ByVal vk As Integer _
                    ) As Boolean
    End Function

    ''' <summary>
    ''' Takes the same hwnd and id pair that RegisterHotKey was given; with a pair that was never
    ''' registered it returns False and frees nothing.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32.dll", _
      EntryPoint:="UnregisterHotKey", _
      CharSet:=System.Runtime.InteropServices.CharSet.Auto, _
      SetLastError:=True)> _
    Private Shared Function _
      UnregisterHotKey(ByVal hwnd As IntPtr, _
                        ByVal id As Integer _
                      ) As Boolean
    End Function

    ''' <summary>
    ''' Copies a rectangle of pixels from the source device context to the destination at the given
    ''' offsets; a full-screen grab uses source 0,0 with the screen's width and height, e.g. 1920 by
    ''' 1080. Handles taken with Graphics.GetHdc must be returned through ReleaseHdc before that
    ''' Graphics draws again, and without SetLastError a False result carries no reliable error
    ''' code.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("gdi32.dll", EntryPoint:="BitBlt")> _
    Private Shared Function BitBlt(ByVal hdcDest As IntPtr, ByVal nXDest As Integer, _
ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, _
ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Frm_Main.TernaryRasterOperations) As Boolean
    End Function

    ''' <summary>
    ''' Typed As Integer to match BitBlt's raster-operation parameter; the single member is the
    ''' standard GDI code that writes source pixels into the destination unchanged.
    ''' </summary>
    Public Enum TernaryRasterOperations As Integer
        SRCCOPY = &HCC0020
    End Enum

    ''' <summary>
    ''' Fills the structure with the system tick count at the session's last keyboard or mouse
    ''' input, and the Win32 function returns False unless the structure's size field is set first.
    ''' Idle time is the current tick count minus that value, e.g. 500000 - 440000 = 60000 ms, one
    ''' minute, but the counters wrap after about 49.7 days, and a signed subtraction across the
    ''' wrap can come out negative.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="GetLastInputInfo")> _
    Private Shared Function GetLastInputInfo(ByRef plii As Frm_Main.LASTINPUTINFO) As Boolean
    End Function
End Class
