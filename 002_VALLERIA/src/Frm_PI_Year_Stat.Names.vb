''' <summary>
''' The controls of this window under the other names its pieces use (the layout in
''' Frm_PI_Year_Stat.Layout.Designer.vb and the code in Frm_PI_Year_Stat.ShowData.vb/.FormEvents.vb), and the helpers
''' they call.
''' </summary>
Partial Public Class Frm_PI_Year_Stat

    ''' <summary>
    ''' The setter writes straight to SplitMainArea, so after an assignment SplitContainer_base
    ''' returns the new container as well.
    ''' </summary>
    Private Property SplitContainer1 As SplitContainer
        Get
            Return SplitMainArea
        End Get
        Set(ByVal value As SplitContainer)
            SplitMainArea = value
        End Set
    End Property

    ''' <summary>
    ''' CmdClose carries the Handles clause of Bt_Exit_Click, so assigning a different button here
    ''' moves that click handler to it.
    ''' </summary>
    Private Property btnExit As Button
        Get
            Return CmdClose
        End Get
        Set(ByVal value As Button)
            CmdClose = value
        End Set
    End Property

    ''' <summary>
    ''' CmdQuery carries the Handles clause of BT_Query_Click, so a button assigned here takes over
    ''' running Show_Data.
    ''' </summary>
    Private Property btnQuery As Button
        Get
            Return CmdQuery
        End Get
        Set(ByVal value As Button)
            CmdQuery = value
        End Set
    End Property

    ''' <summary>
    ''' Same group box under a second name; the setter replaces gbCondition itself.
    ''' </summary>
    Private Property grpMode As GroupBox
        Get
            Return gbCondition
        End Get
        Set(ByVal value As GroupBox)
            gbCondition = value
        End Set
    End Property

    ''' <summary>
    ''' rbYearGroup is also returned by Chk_Ratio, so checking this button makes Show_Data build the
    ''' ratio layout.
    ''' </summary>
    Private Property rbYear As RadioButton
        Get
            Return rbYearGroup
        End Get
        Set(ByVal value As RadioButton)
            rbYearGroup = value
        End Set
    End Property

    ''' <summary>
    ''' rbMonthGroup is also what Opt_Month and rbtnByMonth return, so all three names read the same
    ''' checked state.
    ''' </summary>
    Private Property rbYearMonth As RadioButton
        Get
            Return rbMonthGroup
        End Get
        Set(ByVal value As RadioButton)
            rbMonthGroup = value
        End Set
    End Property

    ''' <summary>
    ''' Opt_Quarter returns the same button, so this name and Show_Data's quarter test see one
    ''' control.
    ''' </summary>
    Private Property rbQuarter As RadioButton
        Get
            Return rbQuarterGroup
        End Get
        Set(ByVal value As RadioButton)
            rbQuarterGroup = value
        End Set
    End Property

    ''' <summary>
    ''' Same label under a second name; the setter replaces LabelPwd2.
    ''' </summary>
    Private Property lblYear As Label
        Get
            Return LabelPwd2
        End Get
        Set(ByVal value As Label)
            LabelPwd2 = value
        End Set
    End Property

    ''' <summary>
    ''' rtbDataView is also behind RtbData and Rtb_Result, so the report text, copy, select-all and
    ''' printing all act on this one box.
    ''' </summary>
    Private Property rtbResult As RichTextBox
        Get
            Return rtbDataView
        End Get
        Set(ByVal value As RichTextBox)
            rtbDataView = value
        End Set
    End Property

    ''' <summary>
    ''' Same context menu under a second name; the setter replaces CopyContextMenu.
    ''' </summary>
    Private Property cmsResult As ContextMenuStrip
        Get
            Return CopyContextMenu
        End Get
        Set(ByVal value As ContextMenuStrip)
            CopyContextMenu = value
        End Set
    End Property

    ''' <summary>
    ''' ToolStripMenuSelectAll carries the Handles clause of Select_All_Click, so a replacement item
    ''' assigned here takes over that handler.
    ''' </summary>
    Private Property mnuSelectAll As ToolStripMenuItem
        Get
            Return ToolStripMenuSelectAll
        End Get
        Set(ByVal value As ToolStripMenuItem)
            ToolStripMenuSelectAll = value
        End Set
    End Property

    ''' <summary>
    ''' ToolStripMenuCopy carries the Handles clause of Copy_Result_Click, so a replacement item
    ''' assigned here takes over that handler.
    ''' </summary>
    Private Property mnuCopy As ToolStripMenuItem
        Get
            Return ToolStripMenuCopy
        End Get
        Set(ByVal value As ToolStripMenuItem)
            ToolStripMenuCopy = value
        End Set
    End Property

    ''' <summary>
    ''' Show_Data reads the report year from this picker.
    ''' </summary>
    Private ReadOnly Property Vou_Date As DateTimePicker
        Get
            Return dtpYear
        End Get
    End Property

    ''' <summary>
    ''' The same picker as Vou_Date, so the previous and next year buttons change the year that
    ''' Show_Data reads.
    ''' </summary>
    Private ReadOnly Property DTP_Date_From As DateTimePicker
        Get
            Return dtpYear
        End Get
    End Property

    ''' <summary>
    ''' Read-only third name for rbMonthGroup.
    ''' </summary>
    Private ReadOnly Property rbtnByMonth As RadioButton
        Get
            Return rbMonthGroup
        End Get
    End Property

    ''' <summary>
    ''' Show_Data tests this button to choose the twelve-month layout.
    ''' </summary>
    Private ReadOnly Property Opt_Month As RadioButton
        Get
            Return rbMonthGroup
        End Get
    End Property

    ''' <summary>
    ''' Show_Data tests this button to choose the four-quarter layout.
    ''' </summary>
    Private ReadOnly Property Opt_Quarter As RadioButton
        Get
            Return rbQuarterGroup
        End Get
    End Property

    'The year grouping shows each subject's share of the year (the ratio view).
    Private ReadOnly Property Chk_Ratio As RadioButton
        Get
            Return rbYearGroup
        End Get
    End Property

    ''' <summary>
    ''' Show_Data writes and styles the report through this name.
    ''' </summary>
    Private ReadOnly Property RtbData As RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property

    ''' <summary>
    ''' The copy, select-all and print handlers go through this name.
    ''' </summary>
    Private ReadOnly Property Rtb_Result As RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property

    ''' <summary>
    ''' The Load handler uses this name to turn on AutoScroll for both panels.
    ''' </summary>
    Private ReadOnly Property SplitContainer_base As SplitContainer
        Get
            Return SplitMainArea
        End Get
    End Property

    ' Display width of a text: its length in bytes of the default encoding.
    Private Function StrWidth(ByVal Text As Object) As Integer
        ' Joining with "" before CStr lets Nothing and numbers be measured as text, so callers can
        ' pass integers or empty cells.
        Return AppModules.AppFunctions.GetByteLength(CStr(Text & ""))
    End Function

End Class

''' <summary>
''' Printing of a RichTextBox's text, as Frm_PI_Year_Stat names it.
''' </summary>
Public Class RtbPrinter

    ''' <summary>
    ''' Forwards the box to ModPrint.PrintContent; the print button calls this.
    ''' </summary>
    Public Shared Sub PrintRtb(ByVal rtb As RichTextBox)
        ModPrint.PrintContent(rtb)
    End Sub

    ''' <summary>
    ''' Forwards the box to ModPrint.ExportContent.
    ''' </summary>
    Public Shared Sub ReviewRtb(ByVal rtb As RichTextBox)
        ModPrint.ExportContent(rtb)
    End Sub

    ''' <summary>
    ''' Forwards the box to ModPrint.CopyToPrint.
    ''' </summary>
    Public Shared Sub PreviewRtb(ByVal rtb As RichTextBox)
        ModPrint.CopyToPrint(rtb)
    End Sub

End Class

''' <summary>
''' Frees what closed windows held, as Frm_PI_Year_Stat names it.
''' </summary>
Public Class MemoryHelper

    ''' <summary>
    ''' The form's FormClosed handler calls this only when ModPublic.AutoReleaseMemory is set.
    ''' </summary>
    Public Shared Sub ReleaseMemory()
        PublicModules.PublicFunctions.subReleseMemoryExt()
    End Sub

End Class
