''' <summary>
''' The controls of this window under the other names its pieces use (the layout in
''' Frm_PI_Day_Stat.Layout.Designer.vb and the code in Frm_PI_Day_Stat.vb/.ShowData.vb/.TypeSelect.vb), and the shared
''' objects and helpers they call.
''' </summary>
Partial Public Class Frm_PI_Day_Stat

    ''' <summary>
    ''' The setter writes back to the designer field, so assigning through this name or through
    ''' ToolStripMenuItem1 replaces the one control that both names return; every read-write alias
    ''' below works the same way.
    ''' </summary>
    Private Property Menu_MainList As ToolStripMenuItem
        Get
            Return ToolStripMenuItem1
        End Get
        Set(ByVal value As ToolStripMenuItem)
            ToolStripMenuItem1 = value
        End Set
    End Property

    Private Property menu_2MainList As ToolStripMenuItem
        Get
            Return ToolStripMenuItem2
        End Get
        Set(ByVal value As ToolStripMenuItem)
            ToolStripMenuItem2 = value
        End Set
    End Property

    Private Property Split_szt1 As Splitter
        Get
            Return Splitter1
        End Get
        Set(ByVal value As Splitter)
            Splitter1 = value
        End Set
    End Property

    Private Property Frame_szt1 As SplitContainer
        Get
            Return splitContainer1
        End Get
        Set(ByVal value As SplitContainer)
            splitContainer1 = value
        End Set
    End Property

    ''' <summary>
    ''' This wraps txtDateSelected, the same combo box that ComboType and ComboBox_Type return, so
    ''' all three names always see one control.
    ''' </summary>
    Private Property ComboBox_stat_item As ComboBox
        Get
            Return txtDateSelected
        End Get
        Set(ByVal value As ComboBox)
            txtDateSelected = value
        End Set
    End Property

    ''' <summary>
    ''' This wraps the start-date picker, the same control as DTPicker1, DateTimePicker_Begin and
    ''' kssj_kssk.
    ''' </summary>
    Private Property DateTimePicker_stat_item As DateTimePicker
        Get
            Return dtpStartDate
        End Get
        Set(ByVal value As DateTimePicker)
            dtpStartDate = value
        End Set
    End Property

    ''' <summary>
    ''' Despite its name, this wraps Label2, which is a Label and not a Button.
    ''' </summary>
    Private Property Button_All As Label
        Get
            Return Label2
        End Get
        Set(ByVal value As Label)
            Label2 = value
        End Set
    End Property

    ''' <summary>
    ''' Despite its name, this returns the end-date picker dtpEndDate, the same control as
    ''' DTPicker2, DateTimePicker_End and kssj_jssk.
    ''' </summary>
    Private Property DateTimePicker_start_item As DateTimePicker
        Get
            Return dtpEndDate
        End Get
        Set(ByVal value As DateTimePicker)
            dtpEndDate = value
        End Set
    End Property

    ''' <summary>
    ''' Btn_Update wraps CmdQuery, and Btn_Select below wraps CmdClose.
    ''' </summary>
    Private Property Btn_Update As Button
        Get
            Return CmdQuery
        End Get
        Set(ByVal value As Button)
            CmdQuery = value
        End Set
    End Property

    Private Property Btn_Select As Button
        Get
            Return CmdClose
        End Get
        Set(ByVal value As Button)
            CmdClose = value
        End Set
    End Property

    Private Property rtbDiagnosisInfo As RichTextBox
        Get
            Return rtbDataView
        End Get
        Set(ByVal value As RichTextBox)
            rtbDataView = value
        End Set
    End Property

    Private Property CMenu_PopList As ContextMenuStrip
        Get
            Return CopyContextMenu
        End Get
        Set(ByVal value As ContextMenuStrip)
            CopyContextMenu = value
        End Set
    End Property

    Private Property Menu_SelectAll As ToolStripMenuItem
        Get
            Return ToolStripMenuSelectAll
        End Get
        Set(ByVal value As ToolStripMenuItem)
            ToolStripMenuSelectAll = value
        End Set
    End Property

    Private Property Menu_Copy As ToolStripMenuItem
        Get
            Return ToolStripMenuCopy
        End Get
        Set(ByVal value As ToolStripMenuItem)
            ToolStripMenuCopy = value
        End Set
    End Property

    ''' <summary>
    ''' The read-only aliases have no setter, so code that uses these names can read the control but
    ''' cannot replace it.
    ''' </summary>
    Private ReadOnly Property ComboType As ComboBox
        Get
            Return txtDateSelected
        End Get
    End Property

    Private ReadOnly Property ComboBox_Type As ComboBox
        Get
            Return txtDateSelected
        End Get
    End Property

    Private ReadOnly Property DTPicker1 As DateTimePicker
        Get
            Return dtpStartDate
        End Get
    End Property

    Private ReadOnly Property DTPicker2 As DateTimePicker
        Get
            Return dtpEndDate
        End Get
    End Property

    Private ReadOnly Property DateTimePicker_Begin As DateTimePicker
        Get
            Return dtpStartDate
        End Get
    End Property

    Private ReadOnly Property DateTimePicker_End As DateTimePicker
        Get
            Return dtpEndDate
        End Get
    End Property

    ''' <summary>
    ''' Show_Data takes the range start from kssj_kssk and the end from kssj_jssk. If the start is
    ''' later, it resets them to twelve months back and today.
    ''' </summary>
    Private ReadOnly Property kssj_kssk As DateTimePicker
        Get
            Return dtpStartDate
        End Get
    End Property

    Private ReadOnly Property kssj_jssk As DateTimePicker
        Get
            Return dtpEndDate
        End Get
    End Property

    ''' <summary>
    ''' Show_Data writes the report text here and then styles its headings by searching for them.
    ''' </summary>
    Private ReadOnly Property RtbEditor As RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property

    Private ReadOnly Property RichTextBox_Result As RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property

    ''' <summary>
    ''' PublicDb returns the same shared DatabaseLink object as AccessDB.Qfwx.
    ''' </summary>
    Private ReadOnly Property PublicDb As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    ''' <summary>
    ''' PublicRs and AccessDB.PubRs both read and write the shared Rs. A recordset opened, closed or
    ''' cleared through one name is seen that way through the other.
    ''' </summary>
    Private Property PublicRs As Object
        Get
            Return Rs
        End Get
        Set(ByVal value As Object)
            Rs = value
        End Set
    End Property

    Private ReadOnly Property AppLog As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    ' Set when closing this window is to free what the windows hold.
    Private IsAppExit As Boolean

    ''' <summary>
    ''' The form is handed to ReleaseMemoryOnFormClose; IsAppExit is not read here.
    ''' </summary>
    Private Sub ExitApplication()
        FormManagement.FormRoutines.ReleaseMemoryOnFormClose(Me)
    End Sub

End Class

''' <summary>
''' The database link and shared recordset, as Frm_PI_Day_Stat names them.
''' </summary>
Public Class AccessDB

    ''' <summary>
    ''' Show_Data runs its queries through Qfwx and calls DbDisconnect on it after success and in
    ''' its error handler.
    ''' </summary>
    Public Shared ReadOnly Property Qfwx As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    ''' <summary>
    ''' PubRs is typed Object, so calls such as RecordCount, MoveNext and Close on it are bound at
    ''' run time. Show_Data replaces it for each query and sets it to Nothing when done.
    ''' </summary>
    Public Shared Property PubRs As Object
        Get
            Return Rs
        End Get
        Set(ByVal value As Object)
            Rs = value
        End Set
    End Property

End Class

''' <summary>
''' Date text, the empty check and the display width of a text, as Frm_PI_Day_Stat names them.
''' </summary>
Public Class PubModule

    ''' <summary>
    ''' Show_Data places this text between # marks as a date literal in its SQL filters.
    ''' </summary>
    Public Shared Function DateToStr(ByVal Value As Object, ByVal FormatText As String) As String
        Return Public_Main.FormatDate(Value, FormatText)
    End Function

    Public Shared Function IsNullValue(ByVal Value As Object) As Boolean
        Return Public_Main.IsNullValue(Value)
    End Function

    ' Display width of a text: its length in bytes of the default encoding.
    Public Shared Function StrLenB(ByVal Text As Object) As Integer
        ' Appending "" turns Nothing into an empty string, so a missing text measures 0. Show_Data
        ' pads each cell to 20 minus this width; for example, a width of 6 gets 14 leading spaces.
        Return AppModules.AppFunctions.GetByteLength(CStr(Text & ""))
    End Function

End Class

''' <summary>
''' Saving and printing of a report's RichTextBox, as Frm_PI_Day_Stat names them.
''' </summary>
Public Class rtbPrint_dll

    Public Class rtbPrint

        Public Shared Sub SaveRtf(ByVal rtb As RichTextBox)
            ' Using disposes the dialog. If the user cancels, no file is written.
            Using dlg As New SaveFileDialog
                dlg.Filter = "RTF (*.rtf)|*.rtf"
                ' RichText format keeps the fonts and colours that Show_Data set on the
                ' selections.
                If dlg.ShowDialog() = DialogResult.OK Then rtb.SaveFile(dlg.FileName, RichTextBoxStreamType.RichText)
            End Using
        End Sub

        Public Shared Sub PrintRtf(ByVal rtb As RichTextBox)
            ' Printing is passed to ModPrint.PrintContent with the same RichTextBox.
            ModPrint.PrintContent(rtb)
        End Sub

    End Class

End Class
