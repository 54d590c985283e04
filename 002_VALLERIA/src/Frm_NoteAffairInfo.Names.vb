''' <summary>
''' The controls of the notebook under the names its designer (Frm_NoteAffairInfo.Designer.vb) and its
''' pieces use, the objects they reach, and the routines the pieces call: each hands on to the
''' routine of another piece that does the job.
''' </summary>
Partial Public Class Frm_NoteAffairInfo

#Region "控件名"
    ''' <summary>
    ''' Each read-write alias in this region returns its designer field on get and assigns that
    ''' field on set. A control replaced through the alias is then what CopyContextMenu and every
    ''' other alias of that field return.
    ''' </summary>
    Private Property ContextMenuStripEditor As ContextMenuStrip
        Get
            Return CopyContextMenu
        End Get
        Set(ByVal value As ContextMenuStrip)
            CopyContextMenu = value
        End Set
    End Property

    ''' <summary>
    ''' EditorMenuItem1 and EditorMenuItem2 give cmFont and cmFontColor of the editor context menu.
    ''' </summary>
    Private Property EditorMenuItem1 As ToolStripMenuItem
        Get
            Return cmFont
        End Get
        Set(ByVal value As ToolStripMenuItem)
            cmFont = value
        End Set
    End Property

    Private Property EditorMenuItem2 As ToolStripMenuItem
        Get
            Return cmFontColor
        End Get
        Set(ByVal value As ToolStripMenuItem)
            cmFontColor = value
        End Set
    End Property

    ''' <summary>
    ''' The separator aliases do not follow the designer numbering. EditorSeparator3 maps to
    ''' ToolStripSeparator4 and EditorSeparator4 maps to ToolStripSeparator3.
    ''' </summary>
    Private Property EditorSeparator1 As ToolStripSeparator
        Get
            Return ToolStripSeparator1
        End Get
        Set(ByVal value As ToolStripSeparator)
            ToolStripSeparator1 = value
        End Set
    End Property

    ''' <summary>
    ''' CopyMenuItem, CutMenuItem and PasteMenuItem map to cmCopy, cmCut and cmPaste, the same
    ''' editor menu that ContextMenuStripEditor returns.
    ''' </summary>
    Private Property CopyMenuItem As ToolStripMenuItem
        Get
            Return cmCopy
        End Get
        Set(ByVal value As ToolStripMenuItem)
            cmCopy = value
        End Set
    End Property

    Private Property CutMenuItem As ToolStripMenuItem
        Get
            Return cmCut
        End Get
        Set(ByVal value As ToolStripMenuItem)
            cmCut = value
        End Set
    End Property

    Private Property PasteMenuItem As ToolStripMenuItem
        Get
            Return cmPaste
        End Get
        Set(ByVal value As ToolStripMenuItem)
            cmPaste = value
        End Set
    End Property

    ''' <summary>
    ''' CancelAllDiagnosisMenuItem holds cmSelAll. Assigning through it replaces cmSelAll for the
    ''' designer code as well.
    ''' </summary>
    Private Property CancelAllDiagnosisMenuItem As ToolStripMenuItem
        Get
            Return cmSelAll
        End Get
        Set(ByVal value As ToolStripMenuItem)
            cmSelAll = value
        End Set
    End Property

    Private Property EditorMenuItem3 As ToolStripMenuItem
        Get
            Return cmClear
        End Get
        Set(ByVal value As ToolStripMenuItem)
            cmClear = value
        End Set
    End Property

    ''' <summary>
    ''' OpenFileMenuItem reads and writes cmDate.
    ''' </summary>
    Private Property OpenFileMenuItem As ToolStripMenuItem
        Get
            Return cmDate
        End Get
        Set(ByVal value As ToolStripMenuItem)
            cmDate = value
        End Set
    End Property

    Private Property EditorSeparator2 As ToolStripSeparator
        Get
            Return ToolStripSeparator2
        End Get
        Set(ByVal value As ToolStripSeparator)
            ToolStripSeparator2 = value
        End Set
    End Property

    ''' <summary>
    ''' EditorMenuItem4 to EditorMenuItem6 give cmMagnify, cmShrink and cmRecovery.
    ''' ToolStripButton15 to ToolStripButton17 further down give the matching toolbar buttons
    ''' mMagnify, mShrink and mRecover.
    ''' </summary>
    Private Property EditorMenuItem4 As ToolStripMenuItem
        Get
            Return cmMagnify
        End Get
        Set(ByVal value As ToolStripMenuItem)
            cmMagnify = value
        End Set
    End Property

    Private Property EditorMenuItem5 As ToolStripMenuItem
        Get
            Return cmShrink
        End Get
        Set(ByVal value As ToolStripMenuItem)
            cmShrink = value
        End Set
    End Property

    Private Property EditorMenuItem6 As ToolStripMenuItem
        Get
            Return cmRecovery
        End Get
        Set(ByVal value As ToolStripMenuItem)
            cmRecovery = value
        End Set
    End Property

    Private Property EditorSeparator3 As ToolStripSeparator
        Get
            Return ToolStripSeparator4
        End Get
        Set(ByVal value As ToolStripSeparator)
            ToolStripSeparator4 = value
        End Set
    End Property

    ''' <summary>
    ''' NewWindowMenuItem maps to cmPrintView. The next two aliases, EditorMenuItem7 and
    ''' PrintMenuItem, map to the other print entries, cmPageSet and cmPint.
    ''' </summary>
    Private Property NewWindowMenuItem As ToolStripMenuItem
        Get
            Return cmPrintView
        End Get
        Set(ByVal value As ToolStripMenuItem)
            cmPrintView = value
        End Set
    End Property

    Private Property EditorMenuItem7 As ToolStripMenuItem
        Get
            Return cmPageSet
        End Get
        Set(ByVal value As ToolStripMenuItem)
            cmPageSet = value
        End Set
    End Property

    Private Property PrintMenuItem As ToolStripMenuItem
        Get
            Return cmPint
        End Get
        Set(ByVal value As ToolStripMenuItem)
            cmPint = value
        End Set
    End Property

    Private Property EditorSeparator4 As ToolStripSeparator
        Get
            Return ToolStripSeparator3
        End Get
        Set(ByVal value As ToolStripSeparator)
            ToolStripSeparator3 = value
        End Set
    End Property

    ''' <summary>
    ''' FindMenuItem and EditorMenuItem8 give cmFind and cmReplace. The two Chinese-named read-only
    ''' aliases further down return the same pair.
    ''' </summary>
    Private Property FindMenuItem As ToolStripMenuItem
        Get
            Return cmFind
        End Get
        Set(ByVal value As ToolStripMenuItem)
            cmFind = value
        End Set
    End Property

    Private Property EditorMenuItem8 As ToolStripMenuItem
        Get
            Return cmReplace
        End Get
        Set(ByVal value As ToolStripMenuItem)
            cmReplace = value
        End Set
    End Property

    Private Property EditorSeparator5 As ToolStripSeparator
        Get
            Return ToolStripSeparator5
        End Get
        Set(ByVal value As ToolStripSeparator)
            ToolStripSeparator5 = value
        End Set
    End Property

    ''' <summary>
    ''' ExitMenuItem maps to cmSaveAs and SaveAsDefaultMenuItem maps to cmSave, so code reaching
    ''' these two names acts on the save entries.
    ''' </summary>
    Private Property ExitMenuItem As ToolStripMenuItem
        Get
            Return cmSaveAs
        End Get
        Set(ByVal value As ToolStripMenuItem)
            cmSaveAs = value
        End Set
    End Property

    Private Property SaveAsDefaultMenuItem As ToolStripMenuItem
        Get
            Return cmSave
        End Get
        Set(ByVal value As ToolStripMenuItem)
            cmSave = value
        End Set
    End Property

    ''' <summary>
    ''' The dialog and document aliases share the objects myFontDlg, myColorDlg, myPrintDlg and
    ''' myPrintDoc. printDocNote further down returns the same myPrintDoc.
    ''' </summary>
    Private Property FontDialog1 As FontDialog
        Get
            Return myFontDlg
        End Get
        Set(ByVal value As FontDialog)
            myFontDlg = value
        End Set
    End Property

    Private Property ColorDialog1 As ColorDialog
        Get
            Return myColorDlg
        End Get
        Set(ByVal value As ColorDialog)
            myColorDlg = value
        End Set
    End Property

    Private Property PrintDialog1 As PrintDialog
        Get
            Return myPrintDlg
        End Get
        Set(ByVal value As PrintDialog)
            myPrintDlg = value
        End Set
    End Property

    Private Property PrintDocument1 As System.Drawing.Printing.PrintDocument
        Get
            Return myPrintDoc
        End Get
        Set(ByVal value As System.Drawing.Printing.PrintDocument)
            myPrintDoc = value
        End Set
    End Property

    ''' <summary>
    ''' TextBox1 is the only writable alias of txtContent, the box LoadFormData fills with gray
    ''' sample text. Setting it swaps the box that txtSearch, Txt_search, txtFindText and txtHint
    ''' return.
    ''' </summary>
    Private Property TextBox1 As TextBox
        Get
            Return txtContent
        End Get
        Set(ByVal value As TextBox)
            txtContent = value
        End Set
    End Property

    ''' <summary>
    ''' The four split container aliases map one to one in order: Main to SplitContainer1, Left to
    ''' SplitContainer2, Right to SplitContainer3 and Editor to SplitContainer4.
    ''' </summary>
    Private Property SplitContainerMain As SplitContainer
        Get
            Return SplitContainer1
        End Get
        Set(ByVal value As SplitContainer)
            SplitContainer1 = value
        End Set
    End Property

    Private Property SplitContainerLeft As SplitContainer
        Get
            Return SplitContainer2
        End Get
        Set(ByVal value As SplitContainer)
            SplitContainer2 = value
        End Set
    End Property

    Private Property SplitContainerRight As SplitContainer
        Get
            Return SplitContainer3
        End Get
        Set(ByVal value As SplitContainer)
            SplitContainer3 = value
        End Set
    End Property

    Private Property SplitContainerEditor As SplitContainer
        Get
            Return SplitContainer4
        End Get
        Set(ByVal value As SplitContainer)
            SplitContainer4 = value
        End Set
    End Property

    ''' <summary>
    ''' PrintButton reads and writes CmdSave, the button LoadFormData makes visible and
    ''' GetYMDataFromDb hides once a month is listed.
    ''' </summary>
    Private Property PrintButton As Button
        Get
            Return CmdSave
        End Get
        Set(ByVal value As Button)
            CmdSave = value
        End Set
    End Property

    ''' <summary>
    ''' ResetButton reads and writes cmdNewNote. LoadFormData hides it and GetYMDataFromDb shows it,
    ''' so it is visible exactly when CmdSave is not after either routine runs.
    ''' </summary>
    Private Property ResetButton As Button
        Get
            Return cmdNewNote
        End Get
        Set(ByVal value As Button)
            cmdNewNote = value
        End Set
    End Property

    ''' <summary>
    ''' Button2 maps to CmdClear, and Button1 further down maps to CmdQuery.
    ''' </summary>
    Private Property Button2 As Button
        Get
            Return CmdClear
        End Get
        Set(ByVal value As Button)
            CmdClear = value
        End Set
    End Property

    Private Property RefreshButton As Button
        Get
            Return CmdRefresh
        End Get
        Set(ByVal value As Button)
            CmdRefresh = value
        End Set
    End Property

    Private Property DeleteButton As Button
        Get
            Return CmdDelete
        End Get
        Set(ByVal value As Button)
            CmdDelete = value
        End Set
    End Property

    Private Property Button1 As Button
        Get
            Return CmdQuery
        End Get
        Set(ByVal value As Button)
            CmdQuery = value
        End Set
    End Property

    ''' <summary>
    ''' SettingsButton maps to CmdOutFile and SummaryButton maps to CmdClose.
    ''' </summary>
    Private Property SettingsButton As Button
        Get
            Return CmdOutFile
        End Get
        Set(ByVal value As Button)
            CmdOutFile = value
        End Set
    End Property

    Private Property SummaryButton As Button
        Get
            Return CmdClose
        End Get
        Set(ByVal value As Button)
            CmdClose = value
        End Set
    End Property

    ''' <summary>
    ''' DataGridView1 is the only writable alias of DataView, the grid GetYMDataFromDb sizes, fills,
    ''' formats and freezes. dgvAffairList, vsgrid and dgvPatientList return whatever grid this
    ''' setter last assigned.
    ''' </summary>
    Private Property DataGridView1 As DataGridView
        Get
            Return DataView
        End Get
        Set(ByVal value As DataGridView)
            DataView = value
        End Set
    End Property

    ''' <summary>
    ''' ContextMenuStripGrid and cmsGrid both give ContextMenuOperate. Its three entries follow as
    ''' GridOpenFileMenuItem for tmtEdit, GridMenuItem2 for tmtDelete and GridMenuItem3 for
    ''' tmtNewNote.
    ''' </summary>
    Private Property ContextMenuStripGrid As ContextMenuStrip
        Get
            Return ContextMenuOperate
        End Get
        Set(ByVal value As ContextMenuStrip)
            ContextMenuOperate = value
        End Set
    End Property

    Private Property GridOpenFileMenuItem As ToolStripMenuItem
        Get
            Return tmtEdit
        End Get
        Set(ByVal value As ToolStripMenuItem)
            tmtEdit = value
        End Set
    End Property

    Private Property GridMenuItem2 As ToolStripMenuItem
        Get
            Return tmtDelete
        End Get
        Set(ByVal value As ToolStripMenuItem)
            tmtDelete = value
        End Set
    End Property

    Private Property GridMenuItem3 As ToolStripMenuItem
        Get
            Return tmtNewNote
        End Get
        Set(ByVal value As ToolStripMenuItem)
            tmtNewNote = value
        End Set
    End Property

    ''' <summary>
    ''' ToolStripEditor maps to MenuFormat. The numbered ToolStripButton aliases after it give that
    ''' strip's buttons, from mSave through mFind.
    ''' </summary>
    Private Property ToolStripEditor As ToolStrip
        Get
            Return MenuFormat
        End Get
        Set(ByVal value As ToolStrip)
            MenuFormat = value
        End Set
    End Property

    ''' <summary>
    ''' ToolStripButton1 to ToolStripButton4 give mSave, mBackColor, mFont and mFontColor.
    ''' </summary>
    Private Property ToolStripButton1 As ToolStripButton
        Get
            Return mSave
        End Get
        Set(ByVal value As ToolStripButton)
            mSave = value
        End Set
    End Property

    Private Property ToolStripButton2 As ToolStripButton
        Get
            Return mBackColor
        End Get
        Set(ByVal value As ToolStripButton)
            mBackColor = value
        End Set
    End Property

    Private Property ToolStripButton3 As ToolStripButton
        Get
            Return mFont
        End Get
        Set(ByVal value As ToolStripButton)
            mFont = value
        End Set
    End Property

    Private Property ToolStripButton4 As ToolStripButton
        Get
            Return mFontColor
        End Get
        Set(ByVal value As ToolStripButton)
            mFontColor = value
        End Set
    End Property

    ''' <summary>
    ''' ToolStripButton5 to ToolStripButton8 give mBold, mXie, mXiaHua and mDeleteLine. btn_B,
    ''' btn_I, btn_U and btn_S return these same buttons further down.
    ''' </summary>
    Private Property ToolStripButton5 As ToolStripButton
        Get
            Return mBold
        End Get
        Set(ByVal value As ToolStripButton)
            mBold = value
        End Set
    End Property

    Private Property ToolStripButton6 As ToolStripButton
        Get
            Return mXie
        End Get
        Set(ByVal value As ToolStripButton)
            mXie = value
        End Set
    End Property

    Private Property ToolStripButton7 As ToolStripButton
        Get
            Return mXiaHua
        End Get
        Set(ByVal value As ToolStripButton)
            mXiaHua = value
        End Set
    End Property

    Private Property ToolStripButton8 As ToolStripButton
        Get
            Return mDeleteLine
        End Get
        Set(ByVal value As ToolStripButton)
            mDeleteLine = value
        End Set
    End Property

    ''' <summary>
    ''' ToolStripButton9 to ToolStripButton11 give mLeft, mMiddle and mRight. The same buttons are
    ''' also reachable as btn_Left, btn_Center and btn_Right, and as tsbAlignLeft, tsbAlignCenter
    ''' and tsbAlignRight.
    ''' </summary>
    Private Property ToolStripButton9 As ToolStripButton
        Get
            Return mLeft
        End Get
        Set(ByVal value As ToolStripButton)
            mLeft = value
        End Set
    End Property

    Private Property ToolStripButton10 As ToolStripButton
        Get
            Return mMiddle
        End Get
        Set(ByVal value As ToolStripButton)
            mMiddle = value
        End Set
    End Property

    Private Property ToolStripButton11 As ToolStripButton
        Get
            Return mRight
        End Get
        Set(ByVal value As ToolStripButton)
            mRight = value
        End Set
    End Property

    Private Property ToolStripButton12 As ToolStripButton
        Get
            Return mXiangMu
        End Get
        Set(ByVal value As ToolStripButton)
            mXiangMu = value
        End Set
    End Property

    ''' <summary>
    ''' ToolStripButton13 and ToolStripButton14 give mUndo and mRedo.
    ''' </summary>
    Private Property ToolStripButton13 As ToolStripButton
        Get
            Return mUndo
        End Get
        Set(ByVal value As ToolStripButton)
            mUndo = value
        End Set
    End Property

    Private Property ToolStripButton14 As ToolStripButton
        Get
            Return mRedo
        End Get
        Set(ByVal value As ToolStripButton)
            mRedo = value
        End Set
    End Property

    Private Property ToolStripButton15 As ToolStripButton
        Get
            Return mMagnify
        End Get
        Set(ByVal value As ToolStripButton)
            mMagnify = value
        End Set
    End Property

    Private Property ToolStripButton16 As ToolStripButton
        Get
            Return mShrink
        End Get
        Set(ByVal value As ToolStripButton)
            mShrink = value
        End Set
    End Property

    Private Property ToolStripButton17 As ToolStripButton
        Get
            Return mRecover
        End Get
        Set(ByVal value As ToolStripButton)
            mRecover = value
        End Set
    End Property

    ''' <summary>
    ''' ToolStripButton18 and ToolStripButton19 give mDate and mFind.
    ''' </summary>
    Private Property ToolStripButton18 As ToolStripButton
        Get
            Return mDate
        End Get
        Set(ByVal value As ToolStripButton)
            mDate = value
        End Set
    End Property

    Private Property ToolStripButton19 As ToolStripButton
        Get
            Return mFind
        End Get
        Set(ByVal value As ToolStripButton)
            mFind = value
        End Set
    End Property

    ''' <summary>
    ''' ToolStripDropDownButton1 gives the mPrint drop-down. Its three items follow as
    ''' DropDownMenuItem1 to DropDownMenuItem3: mPrintView, mPageSet and mPrintDo.
    ''' </summary>
    Private Property ToolStripDropDownButton1 As ToolStripDropDownButton
        Get
            Return mPrint
        End Get
        Set(ByVal value As ToolStripDropDownButton)
            mPrint = value
        End Set
    End Property

    Private Property DropDownMenuItem1 As ToolStripMenuItem
        Get
            Return mPrintView
        End Get
        Set(ByVal value As ToolStripMenuItem)
            mPrintView = value
        End Set
    End Property

    Private Property DropDownMenuItem2 As ToolStripMenuItem
        Get
            Return mPageSet
        End Get
        Set(ByVal value As ToolStripMenuItem)
            mPageSet = value
        End Set
    End Property

    Private Property DropDownMenuItem3 As ToolStripMenuItem
        Get
            Return mPrintDo
        End Get
        Set(ByVal value As ToolStripMenuItem)
            mPrintDo = value
        End Set
    End Property

    ''' <summary>
    ''' RichTextBoxNote is the only writable alias of txtNoteInfo, the editor that GetDataFromDb
    ''' fills with RTF and tints. Assigning it changes the control that every read-only editor alias
    ''' below returns.
    ''' </summary>
    Private Property RichTextBoxNote As rtbPrint.rtbPrintCtrl.rtbPrintCtrl
        Get
            Return txtNoteInfo
        End Get
        Set(ByVal value As rtbPrint.rtbPrintCtrl.rtbPrintCtrl)
            txtNoteInfo = value
        End Set
    End Property

    ''' <summary>
    ''' ContextMenuStripTree gives ContextMenuTree. ShowSelectedMenuItem and TreeMenuItem2 give its
    ''' entries mAllExpand and mAllShouSuo.
    ''' </summary>
    Private Property ContextMenuStripTree As ContextMenuStrip
        Get
            Return ContextMenuTree
        End Get
        Set(ByVal value As ContextMenuStrip)
            ContextMenuTree = value
        End Set
    End Property

    Private Property ShowSelectedMenuItem As ToolStripMenuItem
        Get
            Return mAllExpand
        End Get
        Set(ByVal value As ToolStripMenuItem)
            mAllExpand = value
        End Set
    End Property

    Private Property TreeMenuItem2 As ToolStripMenuItem
        Get
            Return mAllShouSuo
        End Get
        Set(ByVal value As ToolStripMenuItem)
            mAllShouSuo = value
        End Set
    End Property

    ''' <summary>
    ''' Label4 gives lblYear.
    ''' </summary>
    Private Property Label4 As Label
        Get
            Return lblYear
        End Get
        Set(ByVal value As Label)
            lblYear = value
        End Set
    End Property

    ''' <summary>
    ''' ComboBox1 and ucComboBox1 further down both give txtNoteDate, so a change through either
    ''' shows through the other.
    ''' </summary>
    Private Property ComboBox1 As ComboBox
        Get
            Return txtNoteDate
        End Get
        Set(ByVal value As ComboBox)
            txtNoteDate = value
        End Set
    End Property

    ''' <summary>
    ''' ContextMenuStripForm gives cmFilePathMgr. The four menu aliases after it give that menu's
    ''' entries in order: cmImportFilePath, cmFilePathSave, cmFilePathQuery and cmDeleteFilePath.
    ''' </summary>
    Private Property ContextMenuStripForm As ContextMenuStrip
        Get
            Return cmFilePathMgr
        End Get
        Set(ByVal value As ContextMenuStrip)
            cmFilePathMgr = value
        End Set
    End Property

    Private Property HideSelectedMenuItem As ToolStripMenuItem
        Get
            Return cmImportFilePath
        End Get
        Set(ByVal value As ToolStripMenuItem)
            cmImportFilePath = value
        End Set
    End Property

    Private Property RestoreAllMenuItem As ToolStripMenuItem
        Get
            Return cmFilePathSave
        End Get
        Set(ByVal value As ToolStripMenuItem)
            cmFilePathSave = value
        End Set
    End Property

    Private Property ShowHiddenMenuItem As ToolStripMenuItem
        Get
            Return cmFilePathQuery
        End Get
        Set(ByVal value As ToolStripMenuItem)
            cmFilePathQuery = value
        End Set
    End Property

    Private Property HideAllMenuItem As ToolStripMenuItem
        Get
            Return cmDeleteFilePath
        End Get
        Set(ByVal value As ToolStripMenuItem)
            cmDeleteFilePath = value
        End Set
    End Property

    ''' <summary>
    ''' FolderBrowserDialog2 reads and writes Out_Dg.
    ''' </summary>
    Private Property FolderBrowserDialog2 As FolderBrowserDialog
        Get
            Return Out_Dg
        End Get
        Set(ByVal value As FolderBrowserDialog)
            Out_Dg = value
        End Set
    End Property

    ''' <summary>
    ''' The eight read-only editor aliases from here on all return txtNoteInfo. Text, RTF or colour
    ''' set through any of them shows in all the others. None of them can swap the control; only
    ''' RichTextBoxNote can.
    ''' </summary>
    Private ReadOnly Property rtbContent As rtbPrint.rtbPrintCtrl.rtbPrintCtrl
        Get
            Return txtNoteInfo
        End Get
    End Property

    Private ReadOnly Property rtbNote As rtbPrint.rtbPrintCtrl.rtbPrintCtrl
        Get
            Return txtNoteInfo
        End Get
    End Property

    Private ReadOnly Property RtbPrintCtrl1 As rtbPrint.rtbPrintCtrl.rtbPrintCtrl
        Get
            Return txtNoteInfo
        End Get
    End Property

    Private ReadOnly Property rtb_MainShow1 As rtbPrint.rtbPrintCtrl.rtbPrintCtrl
        Get
            Return txtNoteInfo
        End Get
    End Property

    Private ReadOnly Property RichTextBox1 As rtbPrint.rtbPrintCtrl.rtbPrintCtrl
        Get
            Return txtNoteInfo
        End Get
    End Property

    Private ReadOnly Property Active_rtbPrintCtrl As rtbPrint.rtbPrintCtrl.rtbPrintCtrl
        Get
            Return txtNoteInfo
        End Get
    End Property

    Private ReadOnly Property rtbInfo As rtbPrint.rtbPrintCtrl.rtbPrintCtrl
        Get
            Return txtNoteInfo
        End Get
    End Property

    Private ReadOnly Property rtbFileList As rtbPrint.rtbPrintCtrl.rtbPrintCtrl
        Get
            Return txtNoteInfo
        End Get
    End Property

    ''' <summary>
    ''' dgvAffairList, vsgrid and dgvPatientList all return DataView. Code using them sees the grid
    ''' as GetYMDataFromDb last left it; LoadFormData keeps the grid hidden until a month is listed.
    ''' </summary>
    Private ReadOnly Property dgvAffairList As DataGridView
        Get
            Return DataView
        End Get
    End Property

    Private ReadOnly Property vsgrid As DataGridView
        Get
            Return DataView
        End Get
    End Property

    Private ReadOnly Property dgvPatientList As DataGridView
        Get
            Return DataView
        End Get
    End Property

    ''' <summary>
    ''' dtpNoteDate, dtpAffairDate and dtpkDateCC all return DateTimePicker1. GetDataFromDb formats
    ''' that picker's value into its query, LoadFormData sets it to today, and GetYMDataFromDb
    ''' disables it.
    ''' </summary>
    Private ReadOnly Property dtpNoteDate As DateTimePicker
        Get
            Return DateTimePicker1
        End Get
    End Property

    Private ReadOnly Property dtpAffairDate As DateTimePicker
        Get
            Return DateTimePicker1
        End Get
    End Property

    Private ReadOnly Property dtpkDateCC As DateTimePicker
        Get
            Return DateTimePicker1
        End Get
    End Property

    ''' <summary>
    ''' TV_List1 and tvAffairs return TreeView1, the tree that BindNoteList rebuilds.
    ''' </summary>
    Private ReadOnly Property TV_List1 As TreeView
        Get
            Return TreeView1
        End Get
    End Property

    Private ReadOnly Property tvAffairs As TreeView
        Get
            Return TreeView1
        End Get
    End Property

    ''' <summary>
    ''' These four text aliases return txtContent. Right after LoadFormData the box holds gray
    ''' sample text, so FindAffair searches for that text until the user types something else.
    ''' </summary>
    Private ReadOnly Property txtSearch As TextBox
        Get
            Return txtContent
        End Get
    End Property

    Private ReadOnly Property Txt_search As TextBox
        Get
            Return txtContent
        End Get
    End Property

    Private ReadOnly Property txtFindText As TextBox
        Get
            Return txtContent
        End Get
    End Property

    Private ReadOnly Property txtHint As TextBox
        Get
            Return txtContent
        End Get
    End Property

    ''' <summary>
    ''' txtTitle, txtCCTitle and Txt_attach return Label2. LoadFormData sets that label to the field
    ''' read by its year query or its fallback query, or to an empty string when no row or a null
    ''' value comes back.
    ''' </summary>
    Private ReadOnly Property txtTitle As Label
        Get
            Return Label2
        End Get
    End Property

    Private ReadOnly Property txtCCTitle As Label
        Get
            Return Label2
        End Get
    End Property

    Private ReadOnly Property Txt_attach As Label
        Get
            Return Label2
        End Get
    End Property

    ''' <summary>
    ''' txtLunar and lblCCID both return Label1.
    ''' </summary>
    Private ReadOnly Property txtLunar As Label
        Get
            Return Label1
        End Get
    End Property

    Private ReadOnly Property lblCCID As Label
        Get
            Return Label1
        End Get
    End Property

    Private ReadOnly Property lblStatus As FolderBrowserDialog
        Get
            Return Out_Dg
        End Get
    End Property

    ''' <summary>
    ''' btnSave, Menu_PicHidden and btnSaveAffair return CmdSave. The button is visible after
    ''' LoadFormData and hidden once GetYMDataFromDb lists a month.
    ''' </summary>
    Private ReadOnly Property btnSave As Button
        Get
            Return CmdSave
        End Get
    End Property

    Private ReadOnly Property Menu_PicHidden As Button
        Get
            Return CmdSave
        End Get
    End Property

    Private ReadOnly Property btnSaveAffair As Button
        Get
            Return CmdSave
        End Get
    End Property

    ''' <summary>
    ''' btnNew, Menu_PicShow and btnEditAffair return cmdNewNote. It is in the opposite visibility
    ''' state to CmdSave after both LoadFormData and GetYMDataFromDb.
    ''' </summary>
    Private ReadOnly Property btnNew As Button
        Get
            Return cmdNewNote
        End Get
    End Property

    Private ReadOnly Property Menu_PicShow As Button
        Get
            Return cmdNewNote
        End Get
    End Property

    Private ReadOnly Property btnEditAffair As Button
        Get
            Return cmdNewNote
        End Get
    End Property

    ''' <summary>
    ''' btnCancelEdit gives CmdClear, and btnSearch below gives CmdQuery.
    ''' </summary>
    Private ReadOnly Property btnCancelEdit As Button
        Get
            Return CmdClear
        End Get
    End Property

    Private ReadOnly Property btnSearch As Button
        Get
            Return CmdQuery
        End Get
    End Property

    Private ReadOnly Property btn_B As ToolStripButton
        Get
            Return mBold
        End Get
    End Property

    Private ReadOnly Property btn_I As ToolStripButton
        Get
            Return mXie
        End Get
    End Property

    Private ReadOnly Property btn_U As ToolStripButton
        Get
            Return mXiaHua
        End Get
    End Property

    Private ReadOnly Property btn_S As ToolStripButton
        Get
            Return mDeleteLine
        End Get
    End Property

    Private ReadOnly Property btn_Bullet As ToolStripButton
        Get
            Return mXiangMu
        End Get
    End Property

    Private ReadOnly Property btn_Left As ToolStripButton
        Get
            Return mLeft
        End Get
    End Property

    Private ReadOnly Property btn_Center As ToolStripButton
        Get
            Return mMiddle
        End Get
    End Property

    Private ReadOnly Property btn_Right As ToolStripButton
        Get
            Return mRight
        End Get
    End Property

    ''' <summary>
    ''' The tsbSwitch names are not in toolbar order: tsbSwitch1 is mBold, tsbSwitch2 is mXie,
    ''' tsbSwitch3 is mXiangMu and tsbSwitch4 is mXiaHua. tsbLockNo also returns mXiangMu, the same
    ''' button as btn_Bullet.
    ''' </summary>
    Private ReadOnly Property tsbSwitch1 As ToolStripButton
        Get
            Return mBold
        End Get
    End Property

    Private ReadOnly Property tsbSwitch2 As ToolStripButton
        Get
            Return mXie
        End Get
    End Property

    Private ReadOnly Property tsbSwitch3 As ToolStripButton
        Get
            Return mXiangMu
        End Get
    End Property

    Private ReadOnly Property tsbSwitch4 As ToolStripButton
        Get
            Return mXiaHua
        End Get
    End Property

    Private ReadOnly Property tsbAlignLeft As ToolStripButton
        Get
            Return mLeft
        End Get
    End Property

    Private ReadOnly Property tsbAlignCenter As ToolStripButton
        Get
            Return mMiddle
        End Get
    End Property

    Private ReadOnly Property tsbAlignRight As ToolStripButton
        Get
            Return mRight
        End Get
    End Property

    Private ReadOnly Property tsbLockNo As ToolStripButton
        Get
            Return mXiangMu
        End Get
    End Property

    ''' <summary>
    ''' These two aliases return cmFind and cmReplace, the same entries that FindMenuItem and
    ''' EditorMenuItem8 give.
    ''' </summary>
    Private ReadOnly Property 打开查询ToolStripMenuItem As ToolStripMenuItem
        Get
            Return cmFind
        End Get
    End Property

    Private ReadOnly Property 关闭查询ToolStripMenuItem As ToolStripMenuItem
        Get
            Return cmReplace
        End Get
    End Property

    Private ReadOnly Property cmsGrid As ContextMenuStrip
        Get
            Return ContextMenuOperate
        End Get
    End Property

    ''' <summary>
    ''' printDocNote is the read-only counterpart of PrintDocument1 and returns the same myPrintDoc.
    ''' </summary>
    Private ReadOnly Property printDocNote As System.Drawing.Printing.PrintDocument
        Get
            Return myPrintDoc
        End Get
    End Property

    Private ReadOnly Property ucComboBox1 As ComboBox
        Get
            Return txtNoteDate
        End Get
    End Property

#End Region
#Region "对象"
    Private gblnDataChanged As Boolean

    ''' <summary>
    ''' The object aliases return shared instances, so state kept in them is seen by every piece
    ''' using any name for them. gLunar returns HuangLi.
    ''' </summary>
    Private ReadOnly Property gLunar As clsHuangLi
        Get
            Return HuangLi
        End Get
    End Property

    ''' <summary>
    ''' cc_Share and gNoteAffairInfo both return NoteAffairInfo, whose NoteCMakeNode builds the note
    ''' tree in BindNoteList.
    ''' </summary>
    Private ReadOnly Property cc_Share As clsNoteAffairInfo
        Get
            Return NoteAffairInfo
        End Get
    End Property

    Private ReadOnly Property gNoteAffairInfo As clsNoteAffairInfo
        Get
            Return NoteAffairInfo
        End Get
    End Property

    ''' <summary>
    ''' ADO returns DatabaseLink, the same object that ClsGlobal exposes as DbApi and Business.
    ''' </summary>
    Private ReadOnly Property ADO As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    ''' <summary>
    ''' product_code and g_Register return the same ProductRegInfo, so a change made through one is
    ''' seen through the other.
    ''' </summary>
    Private ReadOnly Property product_code As clsProductRegInfo
        Get
            Return ProductRegInfo
        End Get
    End Property

    Private ReadOnly Property g_Register As clsProductRegInfo
        Get
            Return ProductRegInfo
        End Get
    End Property

    ''' <summary>
    ''' gobjCls gives SystemLogRecord, and gobjFile below gives FilePathMgr.
    ''' </summary>
    Private ReadOnly Property gobjCls As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    Private ReadOnly Property gobjFile As clsFilePathMgr
        Get
            Return FilePathMgr
        End Get
    End Property

    ''' <summary>
    ''' rsStandard reads and writes Rs directly. A recordset assigned here replaces Rs for every
    ''' other reader, and setting it to Nothing clears Rs.
    ''' </summary>
    Private Property rsStandard As Object
        Get
            Return Rs
        End Get
        Set(ByVal value As Object)
            Rs = value
        End Set
    End Property

    ''' <summary>
    ''' Returns TreeView1 itself, the same tree that TV_List1 and tvAffairs give.
    ''' </summary>
    Private Function get_BelongLogID() As TreeView
        Return TreeView1
    End Function

    ''' <summary>
    ''' Gives whatever Get_Control_Value returns for the control. CommonModule.GetControlText
    ''' forwards the same way, so both give the same text for the same control.
    ''' </summary>
    Private Function GetControlText(ByVal ctrl As Object) As String
        Return Get_Control_Value(ctrl)
    End Function

    ''' <summary>
    ''' Forwards the value unchanged to IsEmptyValue and returns its result.
    ''' </summary>
    Private Function IsNullOrEmptyStr(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    Private Function FolderIsLocked(ByVal FolderPath As Object) As Boolean
        Return IsEmptyValue(FolderPath)
    End Function

    Private Function CheckRecord(ByVal Value As Object) As Boolean
        Return True
    End Function
#End Region

#Region "记事：列表、保存、删除、打印、查找"
    ' 记事目录树
    Private Sub BindNoteList()
        ' NoteAffairInfo builds the nodes into TreeView1. All four list-loading routines below end
        ' in this call.
        NoteAffairInfo.NoteCMakeNode(TreeView1)
    End Sub

    ''' <summary>
    ''' InitFormState, RefreshList, LoadAffairList and LoadNoteAffair all rebuild the same tree. The
    ''' ShowAll and Reload arguments are not read, so True and False give the same result.
    ''' </summary>
    Private Sub InitFormState()
        BindNoteList()
    End Sub

    Private Sub RefreshList()
        BindNoteList()
    End Sub

    Private Sub LoadAffairList(ByVal ShowAll As Boolean)
        BindNoteList()
    End Sub

    Private Sub LoadNoteAffair(ByVal Reload As Boolean)
        BindNoteList()
    End Sub

    ' 保存当前日期的记事
    Private Sub SaveNote()
        ' Forwards to Btn_note_add_Click with no arguments.
        Btn_note_add_Click()
    End Sub

    ''' <summary>
    ''' inserDataToDb and SaveAffair both pass their six arguments to Save_RTFInfo in the same
    ''' order. When the last argument is omitted it is passed as False.
    ''' </summary>
    Private Sub inserDataToDb(ByVal h_Date As Object, ByVal h_Title As Object, ByVal h_Info As Object, ByVal h_RecoderInfo As Object, ByVal h_BackColor As Object, Optional ByVal _true As Object = False)
        Save_RTFInfo(h_Date, h_Title, h_Info, h_RecoderInfo, h_BackColor, _true)
    End Sub

    Private Sub SaveAffair(ByVal h_Date As Object, ByVal h_Title As Object, ByVal h_Info As Object, ByVal h_RecoderInfo As Object, ByVal h_BackColor As Object, Optional ByVal _true As Object = False)
        Save_RTFInfo(h_Date, h_Title, h_Info, h_RecoderInfo, h_BackColor, _true)
    End Sub

    ''' <summary>
    ''' Forwards to CheckNoteModified.
    ''' </summary>
    Private Sub CheckSaveNote()
        CheckNoteModified()
    End Sub

    ' 删除当前日期的记事
    Private Sub DeleteNote()
        ' The date to delete is read from DateTimePicker1 at call time. Right after LoadFormData
        ' that is today; otherwise it is whatever date was picked before GetYMDataFromDb disabled
        ' the picker.
        DeleteNoteAffair(DateTimePicker1.Value)
    End Sub

    Private Sub AddNoteAffair()
        ' Calls the new-note handler directly, with this form as sender and EventArgs.Empty, as a
        ' button click would.
        btnNew_Click(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' OpenSelectedAffair, EditSelectedAffair and EditNoteAffair all call SwitchRecord, so they
    ''' behave the same.
    ''' </summary>
    Private Sub OpenSelectedAffair()
        SwitchRecord()
    End Sub

    Private Sub EditSelectedAffair()
        SwitchRecord()
    End Sub

    Private Sub EditNoteAffair()
        SwitchRecord()
    End Sub

    ''' <summary>
    ''' ClearNoteInfoUI and ResetNoteAffair both run SelectClear_Click.
    ''' </summary>
    Private Sub ClearNoteInfoUI()
        SelectClear_Click()
    End Sub

    Private Sub ResetNoteAffair()
        SelectClear_Click()
    End Sub

    Private Sub CopyNote()
        Copy_Click()
    End Sub

    ''' <summary>
    ''' PrintNote and PrintNoteAffair both call but_Print_Click, while PreviewNote below calls
    ''' btnPrint_Click.
    ''' </summary>
    Private Sub PrintNote()
        but_Print_Click()
    End Sub

    Private Sub PrintNoteAffair()
        but_Print_Click()
    End Sub

    Private Sub PreviewNote()
        btnPrint_Click()
    End Sub

    Private Sub ShowFindForm()
        ShowFindReplaceForm()
    End Sub

    ' 在记事中查找查找框里的文字
    Private Sub FindAffair()
        ' Reads the search text from txtContent through GetControlText and passes it to textFind
        ' together with True.
        textFind(GetControlText(txtFindText), True)
    End Sub

    ''' <summary>
    ''' Runs the export menu handler with this form as sender and empty event arguments.
    ''' </summary>
    Private Sub ExportList()
        导出ToolStripMenuItem_Click(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The three alignment routines call btnSuoJin_Click, btnjuzhong_Click and btnYouDuiQi_Click
    ''' for left, centre and right.
    ''' </summary>
    Private Sub AlignLeft()
        btnSuoJin_Click()
    End Sub

    Private Sub AlignCenter()
        btnjuzhong_Click()
    End Sub

    Private Sub AlignRight()
        btnYouDuiQi_Click()
    End Sub

    ''' <summary>
    ''' ApplySwitch1, ApplySwitch2 and ApplySwitch4 call btnbole_Click, btniitalic_Click and
    ''' btnXiahuaxian_Click. SetSwitch3 passes its flag on to btnlist_Click.
    ''' </summary>
    Private Sub ApplySwitch1()
        btnbole_Click()
    End Sub

    Private Sub ApplySwitch2()
        btniitalic_Click()
    End Sub

    Private Sub SetSwitch3(ByVal bEnabled As Boolean)
        btnlist_Click(bEnabled)
    End Sub

    Private Sub ApplySwitch4()
        btnXiahuaxian_Click()
    End Sub

    Private Sub ClearNoteInfo()
    End Sub

    Private Sub SetButtonState()
    End Sub

    Private Sub ReNewUID()
    End Sub

    Private Sub ReLoadNoteInfoTabItemUI()
    End Sub

    Private Sub FormatTitle()
    End Sub

    Private Sub RefreshView()
    End Sub

    Private Sub ResetEditState()
    End Sub

    Private Sub LoadAffairByDate(ByVal AffairDate As Object)
    End Sub

    Private Sub PrepareView()
    End Sub

    Private Sub ApplyViewSettings()
    End Sub

    Private Sub RefreshMainData()
    End Sub

    Private Sub SaveAsTemplate()
    End Sub

    Private Sub SetDirectDeal()
    End Sub

    Private Sub SetSaveToIDM()
    End Sub

    Private Sub RefreshLockState()
    End Sub

    Private Sub ResetFileReport()
    End Sub

    Private Sub ShowModifyRecord(ByVal Pk As Object)
    End Sub

    Private Sub plSdG4kyOBb()
    End Sub

    Private Sub tOndGXW8wWA()
    End Sub

    Private Sub JS1dGt3l1Ab()
    End Sub

    Private Sub uRedGaOxPiS()
    End Sub

    Private Sub ExecuteCommand1()
    End Sub

    Private Sub ExecuteCommand2()
    End Sub

    Private Sub ExecuteCommand3()
    End Sub

    Private Sub ExecuteCommand4(ByVal bValue As Boolean)
    End Sub

    Private Sub ExecuteCommand5()
    End Sub

    Private Sub ExecuteCommand6()
    End Sub

    Private Sub ExecuteCommand7()
    End Sub

    Private Sub ExecuteCommand8()
    End Sub

    Private Sub ExecuteCommand9()
    End Sub

    Private Sub ExecuteCommand10()
    End Sub

    Private Sub ExecuteCommand11()
    End Sub

    Private Sub ExecuteCommand12()
    End Sub
#End Region

End Class

''' <summary>
''' The objects and helpers the notebook's pieces reach as ClsGlobal.X, ClsCommon.X,
''' CommonModule.X, FormTool.X and PublicTool.X.
''' </summary>
Class ClsGlobal
    ''' <summary>
    ''' DbApi and Business return the same DatabaseLink. Disconnecting through one also affects code
    ''' using the other, or the form's ADO alias.
    ''' </summary>
    Public Shared ReadOnly Property DbApi As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    Public Shared ReadOnly Property Business As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    ''' <summary>
    ''' Reads GlobalDefinitions.LoginName on each access rather than caching it, so a later change
    ''' to the login name shows at once.
    ''' </summary>
    Public Shared ReadOnly Property strCurrentUserName As String
        Get
            Return SharedState.GlobalDefinitions.LoginName
        End Get
    End Property
End Class

Class ClsCommon
    ''' <summary>
    ''' Forwards the value and pattern to FormatDate and returns its string.
    ''' </summary>
    Public Shared Function FormatText(ByVal Value As Object, ByVal FormatString As String) As String
        Return FormatDate(Value, FormatString)
    End Function

    Public Shared Function IsNullOrEmptyValue(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    ''' <summary>
    ''' Forwards the value to Format_Date_Time, which takes no pattern.
    ''' </summary>
    Public Shared Function GetDateTimeString(ByVal Value As Object) As String
        Return Format_Date_Time(Value)
    End Function
End Class

Class CommonModule
    Public Shared Sub OutputData(ByVal Grid As Object, ByVal Title As String, ByVal ShowTitle As Boolean, ByVal ShowTotal As Boolean, ByVal Condition As String, ByVal ShowDialog As Boolean)
    End Sub

    ''' <summary>
    ''' Gives the same result as the form's own GetControlText, since both call Get_Control_Value.
    ''' </summary>
    Public Shared Function GetControlText(ByVal ctrl As Object) As String
        Return Get_Control_Value(ctrl)
    End Function

    ''' <summary>
    ''' Qualified with Public_Main because an unqualified IsEmptyValue here would bind to this same
    ''' shared function and call itself without end. ClsCommon and PublicTool call the name
    ''' unqualified from classes that have no such member.
    ''' </summary>
    Public Shared Function IsEmptyValue(ByVal Value As Object) As Boolean
        Return Public_Main.IsEmptyValue(Value)
    End Function
End Class

Class FormTool
    ''' <summary>
    ''' Copies the box's current selection to the clipboard. A Nothing argument throws
    ''' NullReferenceException.
    ''' </summary>
    Public Shared Sub CopyText(ByVal rtb As RichTextBox)
        rtb.Copy()
    End Sub

    ''' <summary>
    ''' Removes the current selection from the box and places it on the clipboard.
    ''' </summary>
    Public Shared Sub CutText(ByVal rtb As RichTextBox)
        rtb.Cut()
    End Sub

    ''' <summary>
    ''' Inserts the clipboard contents at the caret, replacing any selected text.
    ''' </summary>
    Public Shared Sub PasteText(ByVal rtb As RichTextBox)
        rtb.Paste()
    End Sub

    ''' <summary>
    ''' Forwards the form object to ShowForm.
    ''' </summary>
    Public Shared Sub ShowModalForm(ByVal frm As Object)
        ShowForm(frm)
    End Sub
End Class

Class PublicTool
    ''' <summary>
    ''' Forwards the link string to Open_Link.
    ''' </summary>
    Public Shared Sub OpenLink(ByVal Link As String)
        Open_Link(Link)
    End Sub

    ''' <summary>
    ''' Same check as ClsCommon.IsNullOrEmptyValue, so the two give the same answer for the same
    ''' value.
    ''' </summary>
    Public Shared Function IsEmptyString(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function
End Class
